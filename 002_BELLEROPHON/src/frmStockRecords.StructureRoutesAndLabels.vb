' Keeps stock items' structure rows, bill of materials, routing stages and flags in the database,
' and prints a barcode label, all from this form. Most handlers act on the item whose key is in
' iStockSYSCODE; lvBOM_DoubleClick switches that item and reloads the tabs. Edits go straight to
' the database through InsertData, DELETEData or UpdateData, and UpdateBom or UpdateRouting then
' refreshes the list views. New row keys come from GetNewSeed. OleDb commands use
' myDad.myOleConnection and ADODB recordsets use myDad.myConnection.
Option Strict Off
Option Explicit On 
Imports System.Diagnostics.Process
Partial Public Class frmStockRecords
	Inherits System.Windows.Forms.Form


#Region " VB CODE"
    ''' <summary>
    ''' Inserts one s3STOCKSTRUCTURE row for MainCode with the given X, Y and Z, "No Edge" edge
    ''' values, all twelve groove fields at 0, the material type flagged sDEFTYPE='True' and the
    ''' handing whose hCODE is "U". Returns the new row's SYSID, or 0 after showing the error if the
    ''' insert fails.
    ''' </summary>
    Private Function ADDStructure(ByVal MainCode As Long, ByVal sx As Double, ByVal sy As Double, ByVal sz As Double) As Long
        'add @mainCode with all 0's

        Dim cADDGroup As New OleDb.OleDbCommand
        Dim strSQLGroup, iNewSeed, EdgeTYPE, HANDED As String
        ' The seed is taken before the insert and becomes both the SYSID value and the return
        ' value.
        iNewSeed = GetNewSeed(myDad).ToString
        EdgeTYPE = "No Edge"
        HANDED = "U"
        ' The column list holds 23 names, and the VALUES list below must match it one for one in
        ' count and order.
        strSQLGroup = "INSERT INTO s3STOCKSTRUCTURE ("
        strSQLGroup = strSQLGroup & "SYSID,"
        strSQLGroup = strSQLGroup & "sSTOCKID,"

        strSQLGroup = strSQLGroup & "sX,"
        strSQLGroup = strSQLGroup & "sY,"
        strSQLGroup = strSQLGroup & "sZ,"

        strSQLGroup = strSQLGroup & "sEDGE1,"
        strSQLGroup = strSQLGroup & "sEDGE2,"
        strSQLGroup = strSQLGroup & "sEDGE3,"
        strSQLGroup = strSQLGroup & "sEDGE4,"
        strSQLGroup = strSQLGroup & "sGROOVE1x,"
        strSQLGroup = strSQLGroup & "sGROOVE2x,"
        strSQLGroup = strSQLGroup & "sGROOVE3x,"
        strSQLGroup = strSQLGroup & "sGROOVE4x,"

        strSQLGroup = strSQLGroup & "sGROOVE1y,"
        strSQLGroup = strSQLGroup & "sGROOVE2y,"
        strSQLGroup = strSQLGroup & "sGROOVE3y,"
        strSQLGroup = strSQLGroup & "sGROOVE4y,"

        strSQLGroup = strSQLGroup & "sGROOVE1z,"
        strSQLGroup = strSQLGroup & "sGROOVE2z,"
        strSQLGroup = strSQLGroup & "sGROOVE3z,"
        strSQLGroup = strSQLGroup & "sGROOVE4z,"

        strSQLGroup = strSQLGroup & "sMATERIALTYPE,"
        strSQLGroup = strSQLGroup & "sHANDING"

        strSQLGroup = strSQLGroup & ") VALUES ("
        strSQLGroup = strSQLGroup & iNewSeed & ","
        strSQLGroup = strSQLGroup & MainCode.ToString & ","
        strSQLGroup = strSQLGroup & FixNum(sx) & ","
        strSQLGroup = strSQLGroup & FixNum(sy) & ","
        strSQLGroup = strSQLGroup & FixNum(sz) & ","
        ' getEdge is called once per edge field, each time with the same "No Edge" type.
        strSQLGroup = strSQLGroup & getEdge(EdgeTYPE).edge1 & ","
        strSQLGroup = strSQLGroup & getEdge(EdgeTYPE).edge2 & ","
        strSQLGroup = strSQLGroup & getEdge(EdgeTYPE).edge3 & ","
        strSQLGroup = strSQLGroup & getEdge(EdgeTYPE).edge4 & ","
        ' These twelve zeros fill sGROOVE1x through sGROOVE4z in the order listed above.
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & "0,"
        strSQLGroup = strSQLGroup & GetID("SYSID", "s3MATERIALTYPE", "sDEFTYPE='True'", myDad).ToString & ","
        strSQLGroup = strSQLGroup & GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", HANDED).ToString

        strSQLGroup = strSQLGroup & ")"

        cADDGroup.Connection = myDad.myOleConnection
        cADDGroup.CommandText = strSQLGroup
        ' A failed insert is only shown in a message box, and 0 is returned.
        Try
            cADDGroup.ExecuteScalar()
        Catch myerror As Exception
            MsgBox(myerror.ToString, MsgBoxStyle.OkOnly, Nothing)
            Return 0


        End Try
        'add @mainCode with all 0's
        Return CLng(iNewSeed)
    End Function
    ''' <summary>
    ''' Copies every structure field, including the EDGEnTYPE and GROOVEnTYPE columns that
    ''' ADDStructure leaves unset, from the row for fromCode onto every row whose sSTOCKID is
    ''' toCode. It is a plain UPDATE, so a target row must already exist, for example one made by
    ''' ADDStructure, or nothing changes.
    ''' </summary>
    Private Sub CopyStructure(ByVal fromCode As Long, ByVal toCode As Long)

        Dim cADDGroup As New OleDb.OleDbCommand
        Dim strSQLGroup, iNewSeed As String
        iNewSeed = GetNewSeed(myDad).ToString

        strSQLGroup = "UPDATE s3STOCKSTRUCTURE Set "

        ' Each column is set from its own subquery on fromCode, so all the fields still go out in
        ' one statement.
        strSQLGroup = strSQLGroup & "sX =(SELECT sx FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sY=(SELECT sy FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sZ=(SELECT sz FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sEDGE1=(SELECT sEDGE1 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sEDGE2=(SELECT sEDGE2 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sEDGE3=(SELECT sEDGE3 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sEDGE4=(SELECT sEDGE4 FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE1x=(SELECT sGROOVE1x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE2x=(SELECT sGROOVE2x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE3x=(SELECT sGROOVE3x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE4x=(SELECT sGROOVE4x FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"

        strSQLGroup = strSQLGroup & "sGROOVE1y=(SELECT sGROOVE1y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE2y=(SELECT sGROOVE2y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE3y=(SELECT sGROOVE3y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE4y=(SELECT sGROOVE4y FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"

        strSQLGroup = strSQLGroup & "sGROOVE1z=(SELECT sGROOVE1z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE2z=(SELECT sGROOVE2z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE3z=(SELECT sGROOVE3z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "sGROOVE4z=(SELECT sGROOVE4z FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"

        strSQLGroup = strSQLGroup & "EDGE1TYPE=(SELECT EDGE1TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "EDGE2TYPE=(SELECT EDGE2TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "EDGE3TYPE=(SELECT EDGE3TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "EDGE4TYPE=(SELECT EDGE4TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"

        strSQLGroup = strSQLGroup & "GROOVE1TYPE=(SELECT GROOVE1TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "GROOVE2TYPE=(SELECT GROOVE2TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "GROOVE3TYPE=(SELECT GROOVE3TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"
        strSQLGroup = strSQLGroup & "GROOVE4TYPE=(SELECT GROOVE4TYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"


        strSQLGroup = strSQLGroup & "sMATERIALTYPE=(SELECT sMATERIALTYPE FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & "),"

        strSQLGroup = strSQLGroup & "sHANDING=(SELECT sHANDING FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & fromCode.ToString & ") "


        ' This single WHERE clause limits the whole UPDATE to the target item, while the
        ' subqueries above read the source item.
        strSQLGroup = strSQLGroup & "WHERE sSTOCKID=" & toCode.ToString

        cADDGroup.Connection = myDad.myOleConnection
        cADDGroup.CommandText = strSQLGroup
        ' Errors are shown in a message box and are not passed back, so the caller cannot tell
        ' whether the copy happened.
        Try
            cADDGroup.ExecuteScalar()
        Catch myerror As Exception
            cMsgBoxOK("OK", myerror.ToString, "Error", True, True)
        End Try

    End Sub
    ''' <summary>
    ''' Looks up the s3KBBTYPE SYSID for a type code. A "NULL" or empty code is treated as "O". The
    ''' code goes in as a parameter, not as SQL text.
    ''' </summary>
    Private Function ADDKBBTYPE(ByVal myKBB As String) As Long
        Dim cADD As OleDb.OleDbCommand
        Dim strSQL, iNewSeed As String
        iNewSeed = GetNewSeed(myDad).ToString
        cADD = New OleDb.OleDbCommand
        If myKBB = "NULL" Or myKBB = "" Then myKBB = "O"
        strSQL = "SELECT TOP 1 SYSID from s3KBBTYPE where sKBBTYPECODE=?"
        cADD.Connection = myDad.myOleConnection
        cADD.CommandText = strSQL
        cADD.Parameters.AddWithValue("?", myKBB)
        Try
            ' Only the first matching row is used because of TOP 1. If the query fails, the
            ' message is shown and the function returns Long's default, 0.
            Return cADD.ExecuteScalar
        Catch ex As Exception

            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, Nothing)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Ticks every colour in lvColours.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        For x As Integer = 0 To lvColours.Items.Count - 1
            lvColours.Items.Item(x).Checked = True
        Next

    End Sub

    ''' <summary>
    ''' Clears the tick on every colour in lvColours.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        For x As Integer = 0 To lvColours.Items.Count - 1
            lvColours.Items.Item(x).Checked = False
        Next

    End Sub

    Private Sub btUpdateColFromRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdateColFromRanges.Click
        MsgBox("BETA")
    End Sub

    ''' <summary>
    ''' Appends the bill of materials of the product typed in tbAddCode to the current item's bill.
    ''' An item cannot be copied into itself, and a code that is not found gives a message.
    ''' </summary>
    Private Sub btCopySubFromProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopySubFromProduct.Click
        Dim i As Long

        ' Single quotes in the typed code are doubled so they stay inside the SQL string literal.
        i = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(tbAddCode.Text, "'", "''") & "'")

        If i <> iStockSYSCODE Then

            If i > 0 Then

                Dim rsData As New ADODB.Recordset
                Dim strSQL As String
                strSQL = "SELECT * FROM s3BILLOFMATERIALS WHERE bSTOCKID=" & i.ToString
                rsData.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                Try
                    ' Any error from here on, such as an empty source bill, goes to the "has no
                    ' BOM" message.
                    rsData.MoveFirst()

                    Do While rsData.EOF <> True
                        ' Each copied row keeps the source's child, quantity and handing (null
                        ' handing goes through FixNullInt) under a new SYSID. Its bCHILDORDER is
                        ' the current item's row count plus one, counted again for each row. For
                        ' example, if the item has 2 rows and the source has 3, the new rows get
                        ' orders 3, 4 and 5.
                        InsertData("s3BILLOFMATERIALS", "SYSID,bCHILD,bSTOCKID,bQTY,bHANDING,bCHILDORDER", GetNewSeed(myDad).ToString & "," & rsData.Fields("bCHILD").Value.ToString & "," & iStockSYSCODE.ToString & "," & rsData.Fields("bQTY").Value.ToString & "," & FixNullInt(rsData.Fields("bHANDING").Value).ToString & "," & Str(CondRecordCount(myDad, "s3BILLOFMATERIALS", "bSTOCKID=" & iStockSYSCODE.ToString) + 1))
                        rsData.MoveNext()
                    Loop
                    ' Removes the self-referencing placeholder row that btRemoveSelSub_Click
                    ' inserts when a bill becomes empty. This runs only after the copy loop, so
                    ' the placeholder is still counted in the orders above.
                    DELETEData("s3BILLOFMATERIALS", "bCHILD=" & iStockSYSCODE.ToString & " AND bSTOCKID=" & iStockSYSCODE.ToString)
                    UpdateBom(iStockSYSCODE)
                Catch

                    cMsgBoxOK("Ok", "A '" & tbAddCode.Text & "' has no BOM.", "No BOM Found", False, False)
                Finally
                    rsData.Close()
                End Try

            Else
                cMsgBoxOK("Ok", "A '" & tbAddCode.Text & "' was not Found.", "Not Found", False, False)
            End If

        Else
            cMsgBoxOK("Ok", "You cannot add itself as a part.", "BOM Error", False, False)

        End If

    End Sub

    Private Sub tvBOM_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Deletes the ticked BOM rows by the SYSID in column 3. Because of On Error Resume Next, a
    ''' failed delete is skipped without any message.
    ''' </summary>
    Private Sub btRemoveSelSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveSelSub.Click
        On Error Resume Next
        For x As Integer = 0 To lvBOM.Items.Count - 1
            If lvBOM.Items.Item(x).Checked = True Then
                DELETEData("s3BILLOFMATERIALS", "SYSID =" & lvBOM.Items.Item(x).SubItems(3).Text)

            End If
        Next
        UpdateBom(iStockSYSCODE)
        ' When no rows are left, a row whose child and parent are both the current item is
        ' inserted, so the item always keeps at least one BOM row. The list is then reloaded
        ' again.
        If lvBOM.Items.Count < 1 Then
            InsertData("s3BILLOFMATERIALS", "SYSID,bCHILD,bSTOCKID", GetNewSeed(myDad).ToString & "," & iStockSYSCODE.ToString & "," & iStockSYSCODE.ToString)
            UpdateBom(iStockSYSCODE)
        End If
    End Sub

    Private Sub tbCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCode.KeyUp

        ' KeyData includes modifier keys, so only a plain Enter runs the search.
        If e.KeyData = Keys.Enter Then
            bCodeSearch_Click(sender, e)
        End If

    End Sub

    Private Sub lvColours_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvColours.ColumnClick

        ' A new comparer is set on each click, and assigning ListViewItemSorter makes the list
        ' sort again by the clicked column.
        Me.lvColours.ListViewItemSorter = New ListViewItemComparer(e.Column)

    End Sub
    Private Sub lvRanges_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvRanges.ColumnClick

        Me.lvRanges.ListViewItemSorter = New ListViewItemComparer(e.Column)

    End Sub
    Private Sub lvBOM_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvBOM.ColumnClick

        Me.lvBOM.ListViewItemSorter = New ListViewItemComparer(e.Column)
    End Sub
    ''' <summary>
    ''' Finds the items whose bill of materials uses the product in lProductCode. For each parent it
    ''' lists "code : description" in lbSearchResults and the parent's stock id at the same index in
    ''' lbSearchBACK. The two lists are kept in step by adding to both together.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFindComp.Click
        Try
            Dim rsS As New ADODB.Recordset
            Dim ssql As String
            tbCode.Text = lProductCode.Text
            Dim iCount As Integer = 0

            Try
                ' The product's stock id is looked up by its code and placed in the query as the
                ' bCHILD value.
                ssql = "SELECT * FROM s3BILLOFMATERIALS where bCHILD=" & CStr(GetDATA("sSTOCKID", "SELECT TOP 1 * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(lProductCode.Text, "'", "''") & "'"))

                rsS.Open(ssql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rsS.MoveFirst()
                ' The lists are cleared only after the first row is reached, so a failure before
                ' this point goes to the outer catch, which clears them itself.
                Me.lbSearchResults.Items.Clear()
                Me.lbSearchBACK.Items.Clear()
                Do While rsS.EOF <> True
                    Dim rsItem As New ADODB.Recordset
                    Try
                        Dim strssql As String
                        strssql = "SELECT * FROM s3STOCKDESCRIPTION where sSTOCKID=" & rsS.Fields("bSTOCKID").Value.ToString
                        rsItem.Open(strssql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        rsItem.MoveFirst()
                        Me.lbSearchResults.Items.Add(FixNull(rsItem.Fields("sOURCODE").Value) & " : " & FixNull(rsItem.Fields("sDescription").Value))
                        lbSearchBACK.Items.Add(FixNull(rsItem.Fields("sSTOCKID").Value).ToString)
                        iCount = iCount + 1

                        rsItem.Close()
                    Catch myerror As Exception
                        Me.lblResults.Text = "not found."


                        Me.lbSearchResults.Items.Clear()
                        lbSearchBACK.Items.Clear()
                        iCount = 0
                        If rsItem.State <> ADODB.ObjectStateEnum.adStateClosed Then rsItem.Close()
                    End Try
                    rsS.MoveNext()
                Loop

            Catch myerror2 As Exception
                Me.lblResults.Text = "not found."


                Me.lbSearchResults.Items.Clear()
                lbSearchBACK.Items.Clear()

            End Try
            ' The count is written last, after either the normal path or the catch path. Closing
            ' the recordset can fail if it never opened, so that error is ignored.
            Try
                Me.lblResults.Text = iCount.ToString
                rsS.Close()
            Catch myerror2 As Exception

            End Try
        Catch myerror As Exception

        End Try
    End Sub

    Private Sub lvBOM_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBOM.DoubleClick

        ' Column 2 of the chosen BOM row holds a stock id. Val turns text that is not a number
        ' into 0. This needs a selected item, which a double-click normally gives.
        iStockSYSCODE = Val(lvBOM.SelectedItems.Item(0).SubItems.Item(2).Text)
        tcStock.SelectedIndex = 0
        UpdateTabs(iStockSYSCODE)

    End Sub

    ''' <summary>
    ''' Prints one barcode label for the current item. A colour must be selected first, although the
    ''' label reads its colour text from lCODECOLOUR, not from the selection.
    ''' </summary>
    Private Sub btLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLabel.Click
        If lvColours.SelectedItems.Count > 0 Then
            Dim pd As New System.Drawing.Printing.PrintDocument()
            pd.DocumentName = "Printing a Barcode"

            Dim pdSettings As New System.Windows.Forms.PrintDialog

            ' The paper size comes from the default page settings of a new PrintDialog's printer
            ' settings. The dialog is never shown.
            pd.DefaultPageSettings.PaperSize = pdSettings.PrinterSettings.DefaultPageSettings.PaperSize

            ' A new PrintDocument is made on each click, so each print job has exactly one
            ' PrintPage handler.
            AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL

            pd.Print()

        Else
            cMsgBoxOK("Ok", "You must select a Colour from the List.", "No Colour Selected", False, False)

        End If

    End Sub

    ''' <summary>
    ''' Draws the label in millimetres: the product code at the top, then the short description,
    ''' material, colour, the X, Y and Z sizes side by side at 2, 17 and 32 mm, the handing, and the
    ''' barcode image at (10, 38).
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)

        Dim g As System.Drawing.Graphics
        g = ppea.Graphics
        g.PageUnit = Drawing.GraphicsUnit.Millimeter
        g.PageScale = 1


        Dim f As New System.Drawing.Font(lFont.Font, System.Drawing.FontStyle.Bold)
        Dim f2 As New System.Drawing.Font(lFont2.Font, System.Drawing.FontStyle.Bold)

        Dim strProduct, strSQL, strX, strY, strZ, strHAND, strBRCD, strMat As String
        ' Every field starts as "na", so a field keeps "na" if the query fails before reading it.
        ' A field read before the failure keeps its real value.
        strProduct = "na"
        strX = "na"
        strY = "na"
        strZ = "na"
        strHAND = "na"
        strBRCD = "na"
        strMat = "na"

        ' The left joins still return the item when it has no structure or material row. The
        ' missing columns then come back as DBNull, and ToString turns them into empty text.
        strSQL = "SELECT s3STOCKDESCRIPTION.*, s3STOCKSTRUCTURE.*, s3MATERIALTYPE.sDESCRIPTION as sDESCMAT FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID WHERE s3STOCKDESCRIPTION.sSTOCKID=" & iStockSYSCODE.ToString
        Dim rs As New ADODB.Recordset

        rs.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Try
            rs.MoveFirst()

            strProduct = rs.Fields("sSHORTDESC").Value.ToString
            strX = rs.Fields("sX").Value.ToString
            strY = rs.Fields("sY").Value.ToString
            strZ = rs.Fields("sZ").Value.ToString
            strHAND = rs.Fields("sHANDING").Value.ToString
            strMat = rs.Fields("sDESCMAT").Value.ToString

        Catch myerror2 As Exception

        End Try
        rs.Close()
        ' The barcode control's printer DPI is refreshed before its Picture is taken as the
        ' metafile to draw.
        Barcode1.RefreshPrinterDPI()
        Dim img As System.Drawing.Imaging.Metafile = Barcode1.Picture

        g.DrawImage(img, 10, 38)

        g.DrawString(lProductCode.Text, f2, Brushes.Black, 2, 3)

        g.DrawString(strProduct, f, Brushes.Black, 2, 10)
        g.DrawString(strMat, f, Brushes.Black, 2, 15)
        ' Prints the text after " in " in the colour label. For "RED in OAK", InStr finds position
        ' 4, so Mid starts at 8 and gives "OAK". Without " in ", InStr is 0 and the text from the
        ' fourth character on is printed.
        g.DrawString(Mid$(lCODECOLOUR.Text, 4 + InStr(lCODECOLOUR.Text, " in ", CompareMethod.Text), lCODECOLOUR.Text.Length), f, Brushes.Black, 2, 20)

        g.DrawString("X: " & strX, f, Brushes.Black, 2, 25)
        g.DrawString("Y: " & strY, f, Brushes.Black, 17, 25)
        g.DrawString("Z: " & strZ, f, Brushes.Black, 32, 25)
        g.DrawString("Handing: " & strHAND, f, Brushes.Black, 2, 30)
        f.Dispose()
        f2.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes each ticked route from s3STOCKROUTING by the SYSID in column 4 and removes it from
    ''' the list. The list is then reloaded and reordered.
    ''' </summary>
    Private Sub btnRemoveChkRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveChkRoute.Click
        If lvRoutes.Items.Count > 0 Then
            Dim y As Short = 0
            Try
                Do
                    If lvRoutes.Items.Item(y).Checked Then
                        DELETEData("s3STOCKROUTING", "SYSID=" & lvRoutes.Items.Item(y).SubItems(4).Text)
                        lvRoutes.Items.Item(y).Remove()
                        ' Removing an item shifts the indexes, so the scan starts again from index
                        ' 0 after the increment below. For [A ticked, B, C ticked]: A goes, the
                        ' scan restarts, B is kept, C goes, and the loop ends when y equals the
                        ' count of 1.
                        y = -1
                    End If
                    y += 1
                Loop Until y = lvRoutes.Items.Count
            Catch myerror As Exception
                cMsgBoxOK("Ok", "Error Removing Routing.", "Error", False, False)
            End Try

            UpdateRouting(iStockSYSCODE)
            Reorderlist()
        End If

    End Sub

    ''' <summary>
    ''' Adds each ticked route choice that is not already in lvRoutes, matched on column 0. It adds
    ''' the choice to the list and to s3STOCKROUTING with the current time, then reloads the
    ''' routing.
    ''' </summary>
    Private Sub btnAddChkChoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddChkChoices.Click
        Dim y As Short
        Dim x As Short
        Dim bAddIt As Boolean = False

        For y = 0 To lvRouteChoices.Items.Count - 1
            Try
                If lvRouteChoices.Items.Item(y).Checked Then
                    If lvRoutes.Items.Count > 0 Then
                        For x = 0 To lvRoutes.Items.Count - 1

                            If lvRouteChoices.Items.Item(y).SubItems.Item(0).Text = lvRoutes.Items.Item(x).SubItems.Item(0).Text Then
                                ' Despite its name, bAddIt being True means a match was found and
                                ' the choice is skipped. Routes added earlier in this loop are
                                ' already in lvRoutes, so a repeat among the choices is also
                                ' skipped.
                                bAddIt = True
                                Exit For
                            Else
                                bAddIt = False
                            End If
                        Next
                    End If
                    If bAddIt = False Then
                        lvRouteChoices.Items.Item(y).Checked = False
                        Dim item As New ListViewItem(lvRouteChoices.Items.Item(y).SubItems.Item(0).Text)
                        item.SubItems.Add(lvRouteChoices.Items.Item(y).SubItems.Item(1).Text)
                        ' The list shows the time day first, while the database insert below
                        ' writes it month first.
                        item.SubItems.Add(Format(Now, "dd/MM/yyyy HH:mm"))
                        item.SubItems.Add(lvRouteChoices.Items.Item(y).SubItems.Item(2).Text)
                        item.SubItems.Add(lvRouteChoices.Items.Item(y).SubItems.Item(3).Text)
                        lvRoutes.Items.Add(item)
                        ' The choice's column 3 is stored as the stage, which is the same value
                        ' placed in the new list row's column 4.
                        InsertData("s3STOCKROUTING", "sSTOCKID,sSTAGE,sTIME,SYSID", iStockSYSCODE.ToString & ",'" & lvRouteChoices.Items.Item(y).SubItems.Item(3).Text & "','" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & GetNewSeed(myDad).ToString)

                    End If
                End If
            Catch myerror As Exception
                cMsgBoxOK("Ok", "Error Adding Routing to Item.", "Error", False, False)
            End Try
        Next
        UpdateRouting(iStockSYSCODE)
        Reorderlist()
    End Sub

    Private Sub lvRouteChoices_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRouteChoices.ItemCheck
        ' NewValue is the state about to be applied, so the highlight follows the tick as it
        ' changes.
        If e.NewValue = CheckState.Checked Then
            lvRouteChoices.Items.Item(e.Index).BackColor = myHighLightColor
        Else
            lvRouteChoices.Items.Item(e.Index).BackColor = lvRouteChoices.BackColor

        End If
    End Sub

    Private Sub txtRouteCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Setting Handled to True stops the key from reaching the text box, so a True result from
        ' AllowLetterOrDigit means the key is rejected.
        e.Handled = s3GBCode.AllowLetterOrDigit(e.KeyChar)

    End Sub
    Private Sub txtRouteDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


    End Sub

    ''' <summary>
    ''' Saves the tick as 1 or 0 in sMADEIN for the current item. By the time Click runs, Checked
    ''' already shows the new state.
    ''' </summary>
    Private Sub chkboxMadeIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxMadeIn.Click
        Dim y As Integer
        If chkboxMadeIn.Checked = True Then y = 1 Else y = 0
        UpdateData("s3STOCKDESCRIPTION", "sMADEIN", "sSTOCKID =" & iStockSYSCODE.ToString, y.ToString)
    End Sub

    ''' <summary>
    ''' Saves the tick as 1 or 0 in sTAGGED for the current item.
    ''' </summary>
    Private Sub chkboxTagged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxTagged.Click
        Dim y As Integer
        If chkboxTagged.Checked = True Then y = 1 Else y = 0
        UpdateData("s3STOCKDESCRIPTION", "sTAGGED", "sSTOCKID =" & iStockSYSCODE.ToString, y.ToString)
    End Sub

    ''' <summary>
    ''' Highlights ticked routes in the same way as the route choices above.
    ''' </summary>
    Private Sub lvRoutes_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRoutes.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvRoutes.Items.Item(e.Index).BackColor = myHighLightColor
        Else
            lvRoutes.Items.Item(e.Index).BackColor = lvRoutes.BackColor

        End If
    End Sub

    ''' <summary>
    ''' Saves the tick as 1 or 0 in sPUBLISH for the current item.
    ''' </summary>
    Private Sub cPub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cPub.Click
        Dim y As Integer
        If cPub.Checked = True Then y = 1 Else y = 0
        UpdateData("s3STOCKDESCRIPTION", "sPUBLISH", "sSTOCKID =" & iStockSYSCODE.ToString, y.ToString)


    End Sub

End Class
