' Generates and prints barcode images for the label designer and lets the user compose barcode
' formulas. A formula is edited in txtBCFormula as space-separated tokens and saved by
' btnSaveBC_Click as a comma-separated SBCFORMULA. getBarCode reads it back, turns the column
' tokens into a SELECT over the stored base SQL and the current parameters, and encodes the joined
' result with the IDAutomation Barcode. getWorkString describes a stock item's route structure by
' matching each segment's coordinates against the item's sX and sY extent. Errors such as a
' missing StockID collect in bError and eMessage, which myImageView_Paint shows after
' getLabelObjects draws, and loadLB must run first to fill the field and barcode lists for
' labelID.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraGrid.Views.Grid
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports IDAutomation.Windows.Forms.LinearBarCode
#End Region

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Add Barcode Functions"
    ''' <summary>
    ''' Needs a "StockID" row in the parameter grid. A numeric value is used directly as the stock
    ''' ID, and any other value is looked up as a SOURCODE. When the row is missing, the function
    ''' records the problem in bError and eMessage and returns Nothing.
    ''' </summary>
    Public Function getWorkString(ByVal pCode As String, ByRef selFields As String) As String
        Dim startSQL As String
        Dim startCmd As OleDbCommand
        Dim startDS As OleDbDataReader
        Dim wFName As String
        wFName = ""

        Dim rw As DataRow
        startSQL = ""
        Dim sId As Integer

        'get parameter stuff out here
        grdViewParams.ActiveFilterString = "Name = 'StockID'"
        If grdViewParams.RowCount > 0 Then
            rw = grdViewParams.GetDataRow(0)
            If s3GBCode.IsNumber(rw(1)) = True Then
                sId = CInt(rw(1))
            Else
                sId = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & CStr(rw(1)).Replace("'", "''") & "'", myDAD)
            End If
            grdViewParams.ActiveFilterString = ""
        Else
            bError = True
            eMessage = eMessage & "Couldn't find a StockID parameter." & Environment.NewLine
            grdViewParams.ActiveFilterString = ""
            Return Nothing
        End If
        ' The grid filter is cleared on every path, so later readers of grdViewParams see all
        ' parameters again.
        grdViewParams.ActiveFilterString = ""

        Dim newWF As Boolean = False

        ' Returns one row per distinct route name and sX, sY, sZ combination for this stock item.
        startSQL = "SELECT ROUTENAME AS [Work Type Name], sX, sY, sZ"
        startSQL = startSQL & "  FROM         agSTOCKSTRUCTURE INNER JOIN"
        startSQL = startSQL & "  agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES INNER JOIN"
        startSQL = startSQL & "  s3STOCKSTRUCTURE ON agSTOCKSTRUCTURE.sStockID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN"
        startSQL = startSQL & "  s3ROUTESTAGES ON agSTOCKSTRUCTURE.sysRouteID = s3ROUTESTAGES.SYSID LEFT OUTER JOIN"
        startSQL = startSQL & "  agSTOCKWORKSUBSTYPE ON agSTOCKSTRUCTURE.subType = agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE"
        startSQL = startSQL & "  WHERE agSTOCKSTRUCTURE.sSTOCKID = " & CStr(sId) & " GROUP BY ROUTENAME, sX, sY, sZ"

        startCmd = New OleDbCommand(startSQL, myDAD.myOleConnection)
        startDS = startCmd.ExecuteReader()
        While startDS.Read()
            ' The first route name is followed by ": ". Later names go on a new line, but are
            ' skipped when the name already appears anywhere in the text, since Contains matches
            ' substrings.
            If wFName = "" Then
                wFName = startDS("Work Type Name") & ": "
            Else
                If Not wFName.Contains(startDS("Work Type Name")) Then
                    wFName = wFName & Environment.NewLine & startDS("Work Type Name")
                End If
            End If

            startSQL = "SELECT * "
            startSQL = startSQL & " FROM         agSTOCKSTRUCTURE INNER JOIN"
            startSQL = startSQL & " agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES LEFT OUTER JOIN"
            startSQL = startSQL & " s3ROUTESTAGES ON agSTOCKSTRUCTURE.sysRouteID = s3ROUTESTAGES.SYSID LEFT OUTER JOIN"
            startSQL = startSQL & " agSTOCKWORKSUBSTYPE ON agSTOCKSTRUCTURE.subType = agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE"
            ' Fetches every structure row for the current route, with the route name passed as a
            ' positional OLE DB parameter.
            startSQL = startSQL & "  WHERE agSTOCKSTRUCTURE.sSTOCKID = " & CStr(sId) & " AND Routename = ?"
            Dim startCmd2 As New OleDbCommand(startSQL, myDAD.myOleConnection)
            startCmd2.Parameters.AddWithValue("?", startDS("Work Type Name").ToString)
            Dim startDS2 As OleDbDataReader = startCmd2.ExecuteReader()
            While startDS2.Read()
                'start
                If startDS2("startX") = 0 And startDS2("endX") = startDS("sX") And startDS2("startY") = 0 And startDS2("endY") = 0 Then
                    wFName = wFName & " Top:" & startDS2("sCode")
                ElseIf startDS2("startX") = 0 And startDS2("endX") = startDS("sX") And startDS2("startY") = startDS("sY") And startDS2("endY") = startDS("sY") Then
                    wFName = wFName & " Bottom:" & startDS2("sCode")
                ElseIf startDS2("startX") = 0 And startDS2("endX") = 0 And startDS2("startY") = 0 And startDS2("endY") = startDS("sY") Then
                    wFName = wFName & " Left:" & startDS2("sCode")
                ElseIf startDS2("startX") = startDS("sX") And startDS2("endX") = startDS("sX") And startDS2("startY") = 0 And startDS2("endY") = startDS("sY") Then
                    wFName = wFName & " Right:" & startDS2("sCode")
                ElseIf startDS2("startX") = 0 And startDS2("endX") = startDS("sX") And startDS2("startY") > 0 And startDS2("startY") < startDS("sY") And startDS2("endY") = startDS2("startY") Then
                    wFName = wFName & " T:" & startDS2("startY") & ":" & startDS2("sCode")
                ElseIf startDS2("startX") > 0 And startDS2("startX") < startDS("sX") And startDS2("endX") = startDS2("startX") And startDS2("startY") = 0 And startDS2("endY") = startDS("sY") Then
                    wFName = wFName & " L:" & startDS2("startX") & ":" & startDS2("sCode")
                End If
            End While
            startDS2.Close()
        End While
        startDS.Close()
        Return wFName
    End Function

    ''' <summary>
    ''' Builds the barcode image for one AGSTOCKLABELBARCODE row. If several rows match, the image
    ''' from the last one is returned, and if none match the result is Nothing.
    ''' </summary>
    Function getBarCode(ByVal fieldID As Integer) As Image
        Dim BCGen As New Barcode
        Dim myBC As Image = Nothing
        Dim workCol() As String
        Dim iCounter As Integer
        Dim myRes As String = ""
        Dim startSQL As String = "SELECT     agSTOCKLABELBARCODE.* FROM agSTOCKLABELBARCODE WHERE SYSSTOCKLABELBARCODE = " & fieldID
        Dim startCmd As OleDbCommand
        Dim startDS As OleDbDataReader
        startCmd = New OleDbCommand(startSQL, myDAD.myOleConnection)

        startDS = startCmd.ExecuteReader()     'command executes and reads all the Data
        While startDS.Read = True                  'Start reading SQL Recordset 
            Dim tableName As String = s3GBCode.GetText("sLABELNAME", "AGLABELTABLES", "SYSLABELTABLES = " & startDS("SYSLABELTABLES"), myDAD)
            Dim selField As String = ""
            'build the select query here
            Dim tSplit() As String = startDS("SBCFORMULA").ToString.Split(",")
            For iCounter = 0 To tSplit.Length - 1
                Dim bID As String = tSplit(iCounter).ToString
                If tSplit(iCounter).ToString.ToUpper.StartsWith("S3") = True Or tSplit(iCounter).ToString.ToUpper.StartsWith("AG") = True Then
                    selField = selField & tSplit(iCounter).ToString & ","
                Else
                    selField = selField & "'" & tSplit(iCounter).ToString.Replace("'", "''") & "',"
                End If
            Next
            selField = selField.Substring(0, selField.Length - 1)
            ' The check is case-sensitive on "AGSTOCKSTRUCTURE". When present, every matching row
            ' is read; otherwise only the first row is.
            If selField.Contains("AGSTOCKSTRUCTURE") = True Then
                startSQL = "SELECT " & selField
            Else
                startSQL = "SELECT top(1)" & selField
            End If
            ' The FROM part comes from the stored SBASESQL, and the WHERE part comes from
            ' getParameterVals.
            startSQL = startSQL & " " & s3GBCode.GetText("SBASESQL", "agSTOCKLABELBARCODE", "SYSSTOCKLABELBARCODE = " & fieldID, myDAD)

            startSQL = startSQL & " WHERE " & getParameterVals()
            startCmd = New OleDbCommand(startSQL, myDAD.myOleConnection)
            Dim startDS2 As OleDbDataReader
            Try
                ' If the built query fails, the outer reader is closed and Nothing is returned,
                ' with no message.
                startDS2 = startCmd.ExecuteReader
            Catch ex As Exception
                startDS.Close()
                Return Nothing
            End Try


            myRes = ""
            ' Every field of every returned row is concatenated in order. For example, rows
            ' ("A","1") and ("B","2") encode as "A1B2".
            While startDS2.Read()
                For iCounter = 0 To startDS2.FieldCount - 1
                    myRes = myRes & startDS2(iCounter)
                Next
            End While
            startDS2.Close()
            BCGen.DataToEncode = myRes
            ' bShowValue decides whether the encoded text is printed under the bars, and a null
            ' value counts as not shown.
            If s3GBCode.FixNullBool(startDS("bShowValue")) = True Then
                BCGen.ShowText = True
            Else
                BCGen.ShowText = False
            End If

            myBC = BCGen.Picture
        End While
        startDS.Close()
        Return myBC
    End Function

    Public Sub myPrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Focus()
        Dim pd As New PrintDocument
        pd.DocumentName = "Printing a Barcode"
        ' PaperSize takes its width and height in hundredths of an inch, and here they come from
        ' the label panel's Width and Height.
        Dim cust As New PaperSize("custom size", pnlLabel.Width, pnlLabel.Height)
        pd.DefaultPageSettings.PaperSize = cust
        AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
        pd.Print()
    End Sub

    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        Dim g As Graphics = ppea.Graphics
        ' The print graphics are switched to points at scale 1 before getLabelObjects draws the
        ' label.
        g.PageUnit = GraphicsUnit.Point
        g.PageScale = 1
        getLabelObjects(g)
    End Sub

    Public Sub myCloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Focus()
        ' Closes the preview window and re-enables the preview button so that another preview can
        ' be opened.
        Me.myPublicImageView.Close()
        btnPreview.Enabled = True
    End Sub

    Function getFieldInfo(ByVal fieldName As String) As String()
        ' Holds up to 14 values in the table's column order, taken from the first AGSTOCKLABEL row
        ' whose SFIELDNAME contains fieldName. If nothing matches, every entry stays Nothing.
        Dim retVal(13) As String
        Dim startSQL As String = "SELECT TOP(1)* FROM AGSTOCKLABEL WHERE SFIELDNAME LIKE ?"
        Dim startCmd As New OleDbCommand(startSQL, myDAD.myOleConnection)
        ' fieldName is wrapped in % on both sides, so any % or _ inside it also acts as a LIKE
        ' wildcard.
        startCmd.Parameters.AddWithValue("?", "%" & fieldName & "%")
        Dim startDS As OleDbDataReader = startCmd.ExecuteReader()     'command executes and reads all the Data
        Dim i As Integer
        Dim tStr As String

        While startDS.Read()
            For i = 0 To startDS.FieldCount - 1
                retVal(i) = startDS(i).ToString
                tStr = retVal(i)
            Next
        End While
        startDS.Close()

        Return retVal
    End Function

    '*****************************************************
    'Procedure: myImageView_Paint
    'Purpose: This code executes when the image is painted
    'Date Created: 10/4/2006
    '*****************************************************
    Public Sub myImageView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        If bPainted = False Then  'this keeps the image from being painted more than once for one document
            getLabelObjects(g)
            ' Errors collected while drawing close the preview, are shown once, and are then reset
            ' so that the next preview starts clean.
            If bError = True Then
                myPublicImageView.Dispose()
                s3GBCode.cMsgBoxOK("OK", eMessage, "Error Generating Preview", True, True)
                bError = False
                eMessage = ""
            End If
            bPainted = True
        End If
    End Sub

#End Region

    Private Sub rdGrpBCAdd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdGrpBCAdd.SelectedIndexChanged
        sender.Focus()
        ' Index 0 is free-text mode and index 1 is field-pick mode. Any other index leaves the
        ' controls unchanged.
        Select Case rdGrpBCAdd.SelectedIndex
            Case 0
                txtBarCodeText.Visible = True
                txtBarCodeText.Enabled = True
                chFields.Enabled = False
                btnClrBarCode.Enabled = True
                btnDelBC.Enabled = True
                btnAddToBC.Enabled = True
                btnSaveBC.Enabled = True
            Case 1
                txtBarCodeText.Enabled = False
                chFields.Enabled = True
                btnClrBarCode.Enabled = True
                btnDelBC.Enabled = True
                btnAddToBC.Enabled = True
                btnSaveBC.Enabled = True
        End Select
    End Sub

    Public Sub loadLB()
        chFields.Items.Clear()
        chParamFields.Items.Clear()
        ' Reads the label-table row for labelID, whose sLabelTables holds a comma-separated list
        ' of table names.
        Dim startSQL As String = "SELECT * FROM AGLABELTABLES WHERE SYSLABELTABLES=" & CStr(labelID)
        Dim startCmd As New OleDbCommand(startSQL, myDAD.myOleConnection)
        Dim startDS As OleDbDataReader = startCmd.ExecuteReader
        Dim tableNames As String
        tableNames = ""
        Dim firstTime As Boolean = False
        Dim iCounter As Integer
        While startDS.Read = True
            Dim tSplit() As String = startDS("sLabelTables").ToString.Split(",")
            For iCounter = 0 To tSplit.Length - 1
                ' Each name is quoted for the IN list. For example, "s3STOCK,agX" becomes
                ' 's3STOCK','agX', and the trailing comma is removed below.
                tableNames = tableNames & "'" & tSplit(iCounter) & "',"
            Next
        End While
        startDS.Close()

        If tableNames <> "" Then
            tableNames = tableNames.Substring(0, tableNames.Length - 1)
            ' information_schema.columns supplies the columns of those tables. The same query runs
            ' twice: once to fill the parameter-choosing grid and once to list "table.column"
            ' entries in chFields.
            startSQL = "SELECT TABLE_NAME as [Table Name], COLUMN_NAME as [Column Name], DATA_TYPE as [Data Type] from information_schema.columns where TABLE_NAME in (" & tableNames & ") ORDER BY TABLE_NAME"
            Dim tableView As New System.Data.DataTable
            Dim adap As OleDbDataAdapter
            adap = New OleDbDataAdapter(startSQL, myDAD.myOleConnection)
            adap.Fill(tableView)
            grdCChooseParams.DataSource = tableView
            Dim cmd As New OleDbCommand(startSQL, myDAD.myOleConnection)
            Dim rs As OleDbDataReader = cmd.ExecuteReader()
            chFields.Items.Clear()
            chParamFields.Items.Clear()

            While rs.Read
                chFields.Items.Add(rs(0) & "." & rs(1), CheckState.Unchecked)
            End While
            rs.Close()
        End If

        ' The command is reused for the barcode list. Column 1 of each row is added to all three
        ' barcode lists, with nothing selected afterwards.
        startSQL = "SELECT * FROM AGSTOCKLABELBARCODE ORDER BY SBCNAME"
        startCmd.CommandText = startSQL

        startDS = startCmd.ExecuteReader
        lbBarCodes.Items.Clear()
        chLBBarCodes.Items.Clear()
        lbAvailBarCodes.Items.Clear()
        While startDS.Read = True
            lbBarCodes.Items.Add(startDS(1))
            lbAvailBarCodes.Items.Add(startDS(1))
            chLBBarCodes.Items.Add(startDS(1), CheckState.Unchecked)
        End While
        lbBarCodes.SelectedIndex = -1
        lbAvailBarCodes.SelectedIndex = -1
        startDS.Close()
        cbFontSize.Properties.Items.Clear()
        ' Offers font sizes 1 to 25, with 10 and Arial as the defaults.
        For iCounter = 1 To 25
            cbFontSize.Properties.Items.Add(iCounter)
        Next
        cbFontSize.Text = 10
        fontPicker.SelectedItem = "Arial"
        controlActivate(True)
    End Sub

    Private Sub btnAddToBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddToBC.Click
        sender.Focus()
        Dim tVar As String
        Dim iCounter As Integer
        Select Case rdGrpBCAdd.SelectedIndex
            Case 0
                If txtBarCodeText.Text = "" Then Exit Sub
                ' Spaces are rejected because formula tokens are separated by spaces, and
                ' btnSaveBC_Click splits on them.
                If txtBarCodeText.Text.Contains(" ") = True Then
                    s3GBCode.cMsgBoxOK("OK", "Please remove any spaces you have in the text.", "No Spaces Allowed", True, True)
                    Exit Sub
                End If
                txtBCFormula.Visible = True
                btnSaveBC.Enabled = True
                txtBCFormula.Text = txtBCFormula.Text & " " & s3GBCode.CheckString(txtBarCodeText.Text)
            Case 1
                If chFields.CheckedItems.Count = 0 Then Exit Sub
                txtBCFormula.Visible = True
                btnSaveBC.Enabled = True
                tVar = ""
                ' The checked field names are joined with single spaces, and the trailing space is
                ' removed before the text is appended to the formula.
                For iCounter = 0 To chFields.CheckedItems.Count - 1
                    tVar = tVar & s3GBCode.CheckString(chFields.CheckedItems(iCounter)) & " "
                Next
                If tVar <> "" Then
                    tVar = tVar.Substring(0, tVar.Length - 1)
                End If
                txtBCFormula.Text = txtBCFormula.Text & tVar
            Case 2
        End Select

    End Sub

    Private Sub btnClrBarCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClrBarCode.Click
        sender.Focus()
        txtBCFormula.Text = ""
        txtBCName.Text = ""
        ' chFields is enabled just while its items are cleared, then its earlier Enabled state is
        ' restored. Its field list is refilled by loadLB.
        Dim tVar As Boolean = chFields.Enabled
        chFields.Enabled = True
        chFields.Items.Clear()
        chFields.Enabled = tVar
    End Sub

    Private Sub btnSaveBC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveBC.Click
        sender.Focus()
        Dim myCmd As New OleDbCommand
        Dim tSplit() As String
        Dim tdata As String = ""
        Dim iCounter As Integer = 0
        myCmd.Connection = myDAD.myOleConnection
        If txtBCName.Text <> "" Then
            ' Spaces become commas and empty tokens from repeated spaces are dropped. For example,
            ' " s3A.B  X" is saved as "s3A.B,X".
            tSplit = txtBCFormula.Text.Split(" ")
            For iCounter = 0 To tSplit.Length - 1
                If tSplit(iCounter).Length <> 0 Then
                    tdata = tdata & tSplit(iCounter) & ","
                End If
            Next
            If tdata <> "" Then
                tdata = tdata.Substring(0, tdata.Length - 1) 'gets rid of the trailing comma
                ' OLE DB parameters are positional, so the four AddWithValue calls must stay in
                ' the order of the ? marks. The row is found by the name selected in lbBarCodes,
                ' and the first parameter can give it a new name.
                myCmd.CommandText = "UPDATE AGSTOCKLABELBARCODE SET SBCNAME = ?, SBCFORMULA = ?,SYSLABELTABLES = " & CStr(labelID) & ", bShowValue = ? WHERE SBCNAME = ?"
                myCmd.Parameters.AddWithValue("?", txtBCName.Text)
                myCmd.Parameters.AddWithValue("?", tdata)
                myCmd.Parameters.AddWithValue("?", CStr(chShowValue.Checked))
                myCmd.Parameters.AddWithValue("?", Convert.ToString(lbBarCodes.SelectedItem))
                Try
                    myCmd.ExecuteScalar()
                    ' After a successful save, every list is reloaded so that the new name and
                    ' formula appear.
                    loadLB()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error Saving Bar Code", True, True)
                End Try
            Else
                s3GBCode.cMsgBoxOK("OK", "The bar code has no formula so will not be amended.", "Bar Code Formula Needed", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a name for the barcode.", "Bar Code Name Needed", True, True)
        End If
    End Sub

    Private Sub cbBarCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBarCode.CheckedChanged

    End Sub

End Class
