' Draws a preview of a stored label layout onto a supplied Graphics surface, using rows from
' AGSTOCKLABEL for one label ID. generatePreview works in three passes: it draws fixed text rows
' at once, collects data-field rows into a column list and a position array, and runs a query
' built from the label's stored base SQL and getParameterVals. It then draws each returned value
' at the position recorded for that field name, and finally renders barcode rows through
' getBarCode. generatePreviewOLD keeps the same order but uses a fixed join and getFieldInfo for
' positions, and it hands grouped fields to getWorkString and getRoutingString. getRoutingString
' takes the StockID parameter from the parameter grid and joins that stock's routing stage values
' into one comma-separated string.
Option Strict Off
Option Explicit On

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Every command in this method runs on myDAD.myOleConnection, and each reader is closed before
    ''' the next one opens. X and Y are shared by all data fields, so a column whose name matches no
    ''' stored field is drawn at the last matched position, or at 0,0 if none has matched yet.
    ''' </summary>
    Public Sub generatePreview(ByVal grfx As Drawing.Graphics, ByRef labelID As Integer)
        Dim X As Integer
        Dim Y As Integer
        Dim bBold, bIT, bUL As Boolean
        Dim sCMD As OleDb.OleDbCommand
        Dim sRDR As OleDb.OleDbDataReader
        Dim newFontStyle As FontStyle
        Dim virtualFieldSelect As String
        Dim workSQL As String
        Dim selectFields As String
        ' Each row describes one data field. The columns are 0 table, 1 field, 2 width, 3 height,
        ' 4 Y, 5 X, 6 label flag, 7 barcode flag, 8 formula ID, 9 text size, 10 font, and 11 the
        ' font style held as an integer string.
        Dim [paramArray](1, 11) As String
        Dim selectCNT As Integer
        Dim defineFont As Font
        'Firstly we need to get a count of the parameters contained within this label.
        selectFields = "SELECT COUNT(SFIELDNAME) FROM AGSTOCKLABEL WHERE BBARCODE <> 'TRUE' AND BLABEL <> 'TRUE' AND SYSLABELTABLES = " & labelID
        sCMD = New OleDb.OleDbCommand(selectFields, myDAD.myOleConnection)
        ' The count covers only rows that are neither label nor barcode, which are the same rows
        ' that fill paramArray below. ReDim(n, 11) gives n+1 rows, so a count of 3 yields rows 0
        ' to 3 and row 3 stays empty. A count of 0 keeps the two-row default.
        selectCNT = s3GBCode.FixNullInt(sCMD.ExecuteScalar)
        If selectCNT > 0 Then ReDim [paramArray](selectCNT, 11)

        Dim labelName As String = s3GBCode.GetText("sLABELNAME", "AGLABELTABLES", "SYSLABELTABLES = " & labelID, myDAD)
        ' Unlike the count query, this one leaves out the BLABEL filter, so static text rows
        ' arrive here too and are drawn straight away in the loop.
        selectFields = "SELECT * FROM AGSTOCKLABEL WHERE BBARCODE <> 'TRUE' AND SYSLABELTABLES = " & labelID
        sCMD.CommandText = selectFields
        sRDR = sCMD.ExecuteReader
        ' This starting font is disposed before each replacement, so only one Font object is live
        ' at a time.
        defineFont = New Font("Tahoma", 15.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        virtualFieldSelect = ""
        Dim stockvirtualFieldSelect As String = ""
        workSQL = ""
        newFontStyle = FontStyle.Regular
        selectCNT = 0
        While sRDR.Read
            ' The style is rebuilt from zero for every row so that flags from the previous row do
            ' not carry over.
            newFontStyle = FontStyle.Regular
            bBold = s3GBCode.FixNullBool(sRDR.Item("bBold"))
            bIT = s3GBCode.FixNullBool(sRDR.Item("bIT"))
            bUL = s3GBCode.FixNullBool(sRDR.Item("bUL"))
            ' Example: with bBold and bUL set and bIT clear, the style becomes Bold, then Bold Or
            ' Underline (1 Or 4 = 5), and "5" is what column 11 stores.
            If bBold = True Then
                newFontStyle = FontStyle.Bold
            End If
            If bIT = True Then
                If Not newFontStyle = FontStyle.Regular Then
                    'Then we already set the font style to Bold
                    newFontStyle = newFontStyle Or FontStyle.Italic
                Else
                    newFontStyle = FontStyle.Italic
                End If
            End If
            If bUL = True Then
                If Not newFontStyle = FontStyle.Regular Then
                    'Then we already set the font style
                    newFontStyle = newFontStyle Or FontStyle.Underline
                Else
                    newFontStyle = FontStyle.Underline
                End If
            End If
            ' Rows that are not labels are data fields whose values come from the later query.
            ' Label rows carry their caption text in sTabName and are drawn below.
            If s3GBCode.FixNullBool(sRDR.Item("bLabel")) = False Then
                'Here we do something else because we want to get the values that we need to find and show on the preview.

                If cbLabels.SelectedItem = "Machine Label" Then
                    If sRDR.Item("sTabName").ToString.ToUpper = "S3ROUTESTAGES" Then
                        stockvirtualFieldSelect = stockvirtualFieldSelect & sRDR.Item("sTabName") & "." & sRDR.Item("sFieldName") & ","
                    ElseIf sRDR.Item("sTabName").ToString.ToUpper = "AGSTOCKSUBTYPES" Or sRDR.Item("sTabName").ToString.ToUpper = "AGSTOCKSTRUCTURE" Or sRDR.Item("sTabName").ToString.ToUpper = "AGSTOCKWORKSUBSTYPE" Then
                        workSQL = workSQL & sRDR.Item("sTabName") & "." & sRDR.Item("sFieldName") & ","
                    Else
                        virtualFieldSelect = virtualFieldSelect & sRDR.Item("sTabName") & "." & sRDR.Item("sFieldName") & ","
                    End If
                Else
                    virtualFieldSelect = virtualFieldSelect & sRDR.Item("sTabName") & "." & sRDR.Item("sFieldName") & ","
                End If
                ' selectCNT advances only for data-field rows, so the array is filled in reader
                ' order from row 0 up to one less than the count taken earlier.
                [paramArray](selectCNT, 0) = sRDR.Item("sTabName")
                [paramArray](selectCNT, 1) = sRDR.Item("sFieldName")
                [paramArray](selectCNT, 2) = sRDR.Item("iWidth")
                [paramArray](selectCNT, 3) = sRDR.Item("iHeight")
                [paramArray](selectCNT, 4) = sRDR.Item("iYPos")
                [paramArray](selectCNT, 5) = sRDR.Item("iXPos")
                [paramArray](selectCNT, 6) = sRDR.Item("bLabel")
                [paramArray](selectCNT, 7) = sRDR.Item("bBarCode")
                [paramArray](selectCNT, 8) = sRDR.Item("sBCFormulaID")
                [paramArray](selectCNT, 9) = sRDR.Item("iTextSize")
                [paramArray](selectCNT, 10) = sRDR.Item("sFont")
                ' The combined style is kept as its integer value so that it can fit in the string
                ' array. It is cast back to FontStyle when the field is drawn.
                [paramArray](selectCNT, 11) = CInt(newFontStyle).ToString
                selectCNT += 1
            Else
                defineFont.Dispose()
                ' Static text uses the row's own font name, size and style, and is drawn at its
                ' stored X and Y.
                defineFont = New Font(sRDR.Item("sFont").ToString, CSng(sRDR.Item("iTextSize")), newFontStyle, GraphicsUnit.Point, CType(0, Byte))
                grfx.DrawString(sRDR.Item("sTabName").ToString, defineFont, Brushes.Black, CInt(sRDR.Item("iXPos")), CInt(sRDR.Item("iYPos")))
            End If
        End While
        sRDR.Close()
        ' The trailing comma is trimmed, so "T.A,T.B," becomes "T.A,T.B". When no data fields
        ' exist, the value query is skipped entirely and only barcodes follow.
        If virtualFieldSelect <> "" Then
            virtualFieldSelect = virtualFieldSelect.Substring(0, virtualFieldSelect.Length - 1)
            selectFields = "SELECT " & virtualFieldSelect
            ' The label's sBASESQL supplies the rest of the statement after the column list, and
            ' getParameterVals supplies the WHERE condition built from the entered parameters.
            selectFields = selectFields & " " & s3GBCode.GetText("sBASESQL", "AGLABELTABLES", "SYSLABELTABLES = " & labelID, myDAD)
            selectFields = selectFields & " WHERE " & getParameterVals()

            sCMD.CommandText = selectFields
            'Get the table that contains the labels for all the fields
            Try
                sRDR = sCMD.ExecuteReader
                While sRDR.Read
                    ' selectCNT is reused here as a column index. Every column of every returned
                    ' row is drawn, so several rows would overprint at the same positions.
                    For selectCNT = 0 To sRDR.FieldCount - 1
                        Dim labelText2 = New Label
                        Dim textSize As Integer = 0
                        Dim fieldStyle As FontStyle = FontStyle.Regular
                        labelText2.BackColor = Color.Transparent
                        Dim translationCheck As Integer
                        labelText2.Text = s3GBCode.FixNull(sRDR.Item(selectCNT))
                        'Then get the field name and try and compare it to the position array
                        For translationCheck = 0 To [paramArray].GetUpperBound(0)
                            ' A column is matched to its layout entry by bare field name, and the
                            ' first entry that matches wins. Two tables with the same field name
                            ' therefore share the first entry's position and style.
                            If [paramArray](translationCheck, 1) = sRDR.GetName(selectCNT) Then
                                X = [paramArray](translationCheck, 5)
                                Y = [paramArray](translationCheck, 4)
                                textSize = [paramArray](translationCheck, 9)
                                fieldStyle = CType(CInt([paramArray](translationCheck, 11)), FontStyle)
                                Exit For
                            End If
                        Next

                        ' A size of 0 means either no entry matched or the stored size was 0, and
                        ' both fall back to 10 point.
                        If textSize = 0 Then textSize = 10

                        defineFont.Dispose()
                        ' Data fields are always drawn in Tahoma; only the stored size and style
                        ' are applied here, not the stored sFont value.
                        defineFont = New Font(("Tahoma"), textSize, fieldStyle, GraphicsUnit.Point, CType(0, Byte), False)

                        grfx.DrawString(labelText2.Text, defineFont, Brushes.Black, X, Y)
                    Next
                End While
                sRDR.Close()
            Catch ex As System.Exception
                ' On a query or drawing failure, the reader is closed, a message is shown, and the
                ' method returns before the barcode pass.
                myPublicImageView.Dispose()
                If Not sRDR.IsClosed Then sRDR.Close()
                s3GBCode.cMsgBoxOK("OK", "There has been an error generating the label preview, please check the parameters input.", "Error", True, True)
                Return
            End Try


        End If
        'Then do the bar codes
        selectFields = "SELECT * FROM AGSTOCKLABEL WHERE BBARCODE = 'TRUE' AND SYSLABELTABLES = " & labelID

        ' Barcode rows are read as a separate pass, so barcodes are drawn over any text already
        ' placed.
        sCMD.CommandText = selectFields
        sRDR = sCMD.ExecuteReader
        While sRDR.Read
            Dim bcImage As Drawing.Imaging.Metafile
            Try
                ' The formula ID is passed to getBarCode, and a Nothing result is skipped. The
                ' image is drawn at its own size with its top-left corner at the stored position.
                bcImage = getBarCode(sRDR.Item("sBCFormulaID"))
                If Not bcImage Is Nothing Then
                    grfx.DrawImage(bcImage, CInt(sRDR.Item("iXPos")), CInt(sRDR.Item("iYPos")))
                End If
            Catch ex As System.Exception
                myPublicImageView.Dispose()
                ' A failure on any barcode closes the reader and returns, so barcodes after that
                ' row are not drawn.
                sRDR.Close()
                s3GBCode.cMsgBoxOK("OK", "There has been an error generating a bar code value, please check the parameters you have entered.", "Error", True, True)
                Return
            End Try
        End While
        sRDR.Close()
        defineFont.Dispose()
    End Sub
    ''' <summary>
    ''' This variant uses one fixed join rather than the label's stored base SQL, and getFieldInfo
    ''' rather than a local array for positions. It draws every item in one bold Tahoma font, and
    ''' fields from the grouped tables are rendered as single strings by getWorkString and
    ''' getRoutingString.
    ''' </summary>
    Public Sub generatePreviewOLD(ByVal grfx As Drawing.Graphics, ByRef labelID As Integer)
        Dim [paramArray]() As String
        Dim sCMD As OleDb.OleDbCommand
        Dim fieldCMD As OleDb.OleDbCommand
        Dim sRDR As OleDb.OleDbDataReader
        Dim defineFont As Font
        Dim defineCMD As String
        Dim rowTEST As DataRow
        Dim subsQ As String
        Dim programID As Integer = 78920994
        Dim pColour As String = "K120"

        sCMD = New OleDb.OleDbCommand
        sCMD.Connection = myDAD.myOleConnection
        'We are going to make the code would generic so it can be used for all sorts of stuff.

        'We will figure out where the files are and try and open them as well as the records.
        defineCMD = "SELECT * FROM AGSTOCKLABEL WHERE BBARCODE <> 'TRUE' AND SYSLABELTABLES = " & labelID & " AND "
        ' These grouped tables are left out here and handled by the second query further down.
        defineCMD = defineCMD & " STABNAME NOT IN ('agStockStructure','agROUTETYPETYPES','s3ROUTESTAGES','agSTOCKWORKSUBSTYPE')"
        Dim virtualFieldSelect As String
        virtualFieldSelect = ""
        'Try and define them.
        ReDim [paramArray](8)

        fieldCMD = New OleDb.OleDbCommand(defineCMD, myDAD.myOleConnection)

        sRDR = fieldCMD.ExecuteReader
        defineFont = New Font(New Font("Tahoma", 15.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte)), FontStyle.Bold)
        Dim workFields As String
        While sRDR.Read
            If s3GBCode.FixNullBool(sRDR.Item("bLabel")) = False Then
                virtualFieldSelect = virtualFieldSelect & sRDR.Item("sTabName") & "." & sRDR.Item("sFieldName") & ","
            Else
                grfx.DrawString(sRDR.Item("sTabName").ToString, defineFont, Brushes.Black, CInt(sRDR.Item("iXPos")), CInt(sRDR.Item("iYPos")))
            End If
        End While
        sRDR.Close()
        If Not virtualFieldSelect = "" Then
            virtualFieldSelect = virtualFieldSelect.Substring(0, virtualFieldSelect.Length - 1)
            'have to dry run this then feed the table fields into the array. Might try and turn it into a dataset first
            defineCMD = "SELECT " & virtualFieldSelect
            ' This fixed join replaces sBASESQL, so only columns from these tables can be selected
            ' by this variant.
            defineCMD = defineCMD & " FROM         s3STOCKSTRUCTURE INNER JOIN"
            defineCMD = defineCMD & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID INNER JOIN"
            defineCMD = defineCMD & " s3ORDERHANDING ON s3STOCKSTRUCTURE.sHANDING = s3ORDERHANDING.SYSID INNER JOIN"
            defineCMD = defineCMD & " s3STOCKLEVELS INNER JOIN"
            defineCMD = defineCMD & " s3STOCKDESCRIPTION ON s3STOCKLEVELS.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
            defineCMD = defineCMD & " s3COLOURS INNER JOIN"
            defineCMD = defineCMD & " s3SAWLIST ON s3COLOURS.SYSID = s3SAWLIST.COLOUR INNER JOIN"
            defineCMD = defineCMD & " s3STOCKCOLOURS ON s3SAWLIST.COLOUR = s3STOCKCOLOURS.sCOLOURID ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID ON "
            defineCMD = defineCMD & " s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID"
            defineCMD = defineCMD & " WHERE " & getParameterVals()


            fieldCMD.CommandText = defineCMD
            'Get the table that contains the labels for all the fields

            sRDR = fieldCMD.ExecuteReader
            Dim rr As Integer = 0
            While sRDR.Read
                For rr = 0 To sRDR.FieldCount - 1
                    ' In the array returned by getFieldInfo, index 6 is used as X and index 5 as
                    ' Y.
                    [paramArray] = getFieldInfo(sRDR.GetName(rr))
                    Dim labelText = New Label
                    labelText.BackColor = Color.Transparent
                    Dim pSPLIT() As String = CStr([paramArray](1).ToString).Split(CChar("."))
                    labelText.Text = sRDR.Item(rr)
                    grfx.DrawString(labelText.Text, defineFont, Brushes.Black, CInt([paramArray](6)), CInt([paramArray](5)))
                    labelText.Width = labelText.Text.Length * 3
                Next
            End While
            sRDR.Close()
            defineCMD = "SELECT * FROM AGSTOCKLABEL WHERE BBARCODE <> 'TRUE' AND SYSLABELTABLES = " & labelID & " AND "
            ' This second pass picks up the grouped-table fields: route stage fields go to
            ' workFields and the rest to subsQ, both as bare field names.
            defineCMD = defineCMD & " STABNAME IN ('agStockStructure','agROUTETYPETYPES','agSTOCKWORKSUBSTYPE','s3ROUTESTAGES')"
            sCMD.CommandText = defineCMD
            sRDR = sCMD.ExecuteReader
            subsQ = ""
            workFields = ""
            While sRDR.Read
                If s3GBCode.FixNullBool(sRDR.Item("bLabel")) = False Then
                    If Not s3GBCode.FixNull(sRDR.Item("sTabName")).ToUpper = "S3ROUTESTAGES" Then
                        subsQ = subsQ & sRDR.Item("sFieldName") & ","
                    Else
                        workFields = workFields & sRDR.Item("sFieldName") & ","
                    End If
                End If
            End While
            sRDR.Close()
            'Then we have to do the virtual fields.
            If Not subsQ = "" Then
                subsQ = subsQ.Substring(0, subsQ.Length - 1)
                ' The position used here is whatever paramArray holds from the last getFieldInfo
                ' call in the loop above. The colour code passed in is the fixed pColour value.
                grfx.DrawString(getWorkString(pColour, subsQ), defineFont, Brushes.Black, CInt([paramArray](6)), CInt([paramArray](5)))
            End If

            If Not workFields = "" Then
                workFields = workFields.Substring(0, workFields.Length - 1)
                grfx.DrawString(getRoutingString(pColour, workFields), defineFont, Brushes.Black, CInt([paramArray](6)), CInt([paramArray](5)))
            End If
        End If

        'Then we do the critical parts, like understand the bar codes.
        defineCMD = "SELECT * FROM AGSTOCKLABEL WHERE BBARCODE = 'TRUE' AND SYSLABELTABLES = " & labelID
        fieldCMD.CommandText = defineCMD
        sRDR = fieldCMD.ExecuteReader
        While sRDR.Read
            ' For barcodes, the position comes from getFieldInfo on the row's field name, and the
            ' image comes from its sysStockLabel value.
            [paramArray] = getFieldInfo(sRDR.Item("sFieldName"))
            Dim bcImage As Drawing.Imaging.Metafile
            bcImage = getBarCode(sRDR.Item("sysStockLabel"))
            grfx.DrawImage(bcImage, CInt([paramArray](6)), CInt([paramArray](5)))
        End While
        sRDR.Close()
    End Sub

    ''' <summary>
    ''' Returns Nothing, with bError set and a message appended to eMessage, when the parameter grid
    ''' has no StockID row. Otherwise it returns the values of every selected field across all
    ''' routing rows for that stock, joined with ", ".
    ''' </summary>
    Public Function getRoutingString(ByVal pCode As String, ByRef selFields As String) As String
        Dim oCMD As OleDb.OleDbCommand
        Dim oDRD As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim rowTEST As DataRow
        Dim RoutingString As String
        Dim startyVal As Integer
        sSQL = ""
        RoutingString = ""
        ' Filtering the grid to the StockID parameter makes row 0 that parameter. Column 1 of that
        ' row holds the entered value.
        grdViewParams.ActiveFilterString = "Name = 'StockID'"
        Dim stockID As Integer

        If grdViewParams.RowCount > 0 Then
            rowTEST = grdViewParams.GetDataRow(0)
            ' A numeric value is taken as the stock ID directly. Anything else is looked up as a
            ' SOURCODE, with single quotes doubled for the SQL literal.
            If s3GBCode.IsNumber(rowTEST.Item(1)) Then
                stockID = rowTEST.Item(1)
            Else
                stockID = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(CStr(rowTEST.Item(1)), "'", "''") & "'", myDAD)
            End If

            grdViewParams.ActiveFilterString = ""
        Else
            bError = True
            eMessage = eMessage & "Couldn't find a StockID parameter." & Environment.NewLine
            ' The filter is cleared on both paths so the grid shows every parameter again
            ' afterwards.
            grdViewParams.ActiveFilterString = ""
            Exit Function
        End If
        ' selFields must be bare or s3ROUTESTAGES/s3STOCKROUTING column names, because only those
        ' two tables are in the FROM clause.
        sSQL = "SELECT " & selFields & " FROM s3ROUTESTAGES, s3STOCKROUTING WHERE s3ROUTESTAGES.SYSID = s3STOCKROUTING.SSTAGE AND s3STOCKROUTING.SSTOCKID = " & stockID
        oCMD = New OleDb.OleDbCommand(sSQL, myDAD.myOleConnection)
        oDRD = oCMD.ExecuteReader
        While oDRD.Read
            For startyVal = 0 To oDRD.FieldCount - 1
                ' Example: two routing rows with stage names "Cut" and "Weld" build "Cut, Weld, ",
                ' and the last two characters are then trimmed to give "Cut, Weld".
                RoutingString = RoutingString & oDRD(startyVal).ToString & ", "
            Next
        End While
        oDRD.Close()

        If Not RoutingString = "" Then
            ' An empty result, meaning no routing rows, is returned as an empty string.
            RoutingString = RoutingString.Substring(0, RoutingString.Length - 2)
        End If

        getRoutingString = RoutingString

    End Function
End Class
