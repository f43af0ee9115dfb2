' Draws a designed label onto a Graphics surface by walking the controls on pnlLabel. Plain labels
' and text edits tagged "Label" are drawn as fixed text, and picture boxes become barcode images
' looked up by their tag. Other text edits name "table.column" fields; these are joined into one
' SELECT over the label's base SQL, and each returned value is drawn at the position and font of
' the control whose column name matches. Fields from S3ROUTESTAGES and the four stock or route
' type tables are gathered apart and drawn once after the query through getRoutingString and
' getWorkString. Failures set bError and append to eMessage rather than throwing.
Imports System.Environment

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Fixed text, the border and barcodes are drawn inside the control loop, before any query
    ''' runs, so they stay on the surface even when the data part exits early with an error.
    ''' </summary>
    Public Sub getLabelObjects(ByVal grfx As Drawing.Graphics)
        bPainted = True

        Dim intControl As Integer = pnlLabel.Controls.Count
        Dim ctrl As Object
        Dim i As Integer
        Dim bLbl, bCode As Boolean
        Dim sNumLbls As String = ""
        Dim aryTxt(2) As String
        Dim sTxt As String = ""
        Dim sLBL As String = ""
        Dim lPrev As Integer
        bCode = False
        bLbl = False
        lPrev = 0
        Dim strParams As String = ""
        Dim strSQL As String = ""
        Dim iDocketPos, iRoutingPos As Integer
        Dim aryRouting(2), aryDocketItem(2) As Integer
        Dim myFont As Font
        Dim strCaption As String
        iDocketPos = -1
        iRoutingPos = -1
        ' This default font is overwritten by the first recognised control; a control of any other
        ' type reuses the font, text and flags left by the control before it.
        myFont = New Font(New Font("Tahoma", 15.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte)), FontStyle.Bold)

        ' The border is drawn at the panel's full width and height, starting from the origin.
        grfx.DrawRectangle(Pens.Black, 0, 0, pnlLabel.Width, pnlLabel.Height)
        Dim sLblType As String
        If intControl > 0 Then
            Dim routingString As String = ""
            Dim docketString As String = ""
            ' One row per control, with columns 0 table or fixed text, 1 column name or text, 2
            ' width, 3 height, 4 y, 5 x, 6 bLbl, 7 bCode, 8 barcode ID, 9 font name, 10 size, 11
            ' to 13 bold, italic and underline; column 14 is never filled, and every value is
            ' stored as a string.
            Dim aryPictures(pnlLabel.Controls.Count - 1, 14) As String
            For i = 0 To pnlLabel.Controls.Count - 1
                ctrl = pnlLabel.Controls(i)
                ' Reset on every pass so that only picture-box rows carry a barcode ID in column
                ' 8.
                lPrev = 0
                ' The type is matched by its full name string, so a class derived from one of
                ' these controls falls through every branch.
                sLblType = ctrl.GetType.ToString
                strCaption = ctrl.GetType.ToString
                If strCaption = "System.Windows.Forms.Label" Then
                    myFont = ctrl.font
                    sTxt = ctrl.text.ToString
                    sLBL = sTxt
                    bLbl = True
                    bCode = False
                    myFont = ctrl.font

                    grfx.DrawString(sLBL, myFont, Drawing.Brushes.Black, ctrl.location.x, ctrl.location.y)
                ElseIf strCaption = "DevExpress.XtraEditors.TextEdit" Then

                    myFont = ctrl.font
                    If ctrl.tag.ToString = "Label" Then
                        sTxt = ctrl.text.ToString
                        sLBL = sTxt
                        bLbl = True
                        bCode = False
                        myFont = ctrl.font

                        grfx.DrawString(sLBL, myFont, Drawing.Brushes.Black, ctrl.location.x, ctrl.location.y)
                    Else
                        sTxt = ctrl.text.ToString
                        ' The text is read as table.column: for "T.COL", sLBL becomes "T" and sTxt
                        ' "COL", and any further dot-separated part is ignored.
                        aryTxt = sTxt.Split("."c)
                        sTxt = aryTxt(1)
                        sLBL = aryTxt(0)
                        bCode = False
                        bLbl = False
                        myFont = ctrl.font
                        If sLBL.ToUpper <> "AGSTOCKSTRUCTURE" And sLBL.ToUpper <> "AGROUTETYPETYPES" And sLBL.ToUpper <> "AGSTOCKWORKSUBSTYPE" And sLBL.ToUpper <> "S3ROUTESTAGES" And sLBL.ToUpper <> "AGSTOCKSUBTYPES" Then
                            ' Each ordinary field is appended with a trailing comma, e.g.
                            ' "T.A,T.B,"; the last comma is removed before the SELECT is built.
                            strParams = strParams & sLBL & "." & sTxt & ","

                        ElseIf sLBL.ToUpper = "S3ROUTESTAGES" Then
                            ' Every routing column is appended to one list, but only the last
                            ' routing control's position and row index are kept for drawing it.
                            routingString = routingString & sTxt & ","
                            aryRouting(0) = ctrl.location.x
                            aryRouting(1) = ctrl.location.y
                            iRoutingPos = i
                        Else
                            ' AGSTOCKSTRUCTURE, AGROUTETYPETYPES, AGSTOCKWORKSUBSTYPE and
                            ' AGSTOCKSUBTYPES fields share one list, drawn at the last such
                            ' control's position.
                            docketString = docketString & sTxt & ","
                            aryDocketItem(0) = ctrl.location.x
                            aryDocketItem(1) = ctrl.location.y
                            iDocketPos = i

                        End If

                    End If
                ElseIf strCaption = "System.Windows.Forms.PictureBox" Then
                    Dim sBarcodeName As String = CStr(ctrl.TAG)
                    ' The tag holds the barcode name; single quotes are doubled so the name can
                    ' sit inside the SQL string literal, and the resulting ID is passed to
                    ' getBarCode.
                    lPrev = s3GBCode.FixNullInt(s3GBCode.GetID("SYSSTOCKLABELBARCODE", "AGSTOCKLABELBARCODE", "SBCNAME = '" & If(sBarcodeName, "").Replace("'", "''") & "'", myDAD))
                    sTxt = ctrl.tag
                    aryTxt = sTxt.Split("."c)
                    sLBL = sTxt
                    bCode = True
                    bLbl = False

                    Dim barCodeImage As System.Drawing.Imaging.Metafile = getBarCode(lPrev)
                    ' When no image comes back nothing is drawn, but the control's row is still
                    ' recorded below.
                    If Not barCodeImage Is Nothing Then
                        barCodeImage.Tag = ""
                        grfx.DrawImage(barCodeImage, ctrl.location.x, ctrl.location.y)

                    End If

                End If
                aryPictures(i, 0) = sLBL
                aryPictures(i, 1) = sTxt
                aryPictures(i, 2) = ctrl.width
                aryPictures(i, 3) = ctrl.height
                aryPictures(i, 4) = ctrl.location.y
                aryPictures(i, 5) = ctrl.location.X
                aryPictures(i, 6) = bLbl.ToString
                aryPictures(i, 7) = bCode.ToString
                aryPictures(i, 8) = lPrev
                aryPictures(i, 9) = myFont.Name
                aryPictures(i, 10) = myFont.Size
                aryPictures(i, 11) = myFont.Bold
                aryPictures(i, 12) = myFont.Italic
                aryPictures(i, 13) = myFont.Underline
            Next

            ' Only an ordinary field starts the query, so routing and docket text are drawn only
            ' when at least one ordinary field is also on the label.
            If Not strParams = "" Then
                strParams = strParams.Substring(0, strParams.Length - 1)
                Dim strBaseSQL As String = s3GBCode.GetText("SBASESQL", "AGLABELTABLES", "SYSLABELTABLES = " & labelID, myDAD)
                If strBaseSQL = "" Then
                    bError = True
                    eMessage = eMessage & "Couldn't find label SQL." & NewLine
                    Exit Sub
                End If

                ' The query takes the form "SELECT T.A,T.B <base SQL> WHERE <parameters>", so the
                ' base SQL from AGLABELTABLES must supply the FROM clause.
                strSQL = "SELECT " & strParams
                strSQL = strSQL & " " & strBaseSQL
                Dim strWHERE As String = getParameterVals()
                If Not strWHERE = "" Then
                    strSQL = strSQL & " WHERE " & getParameterVals()
                End If
                Dim daReader As OleDb.OleDbDataReader
                Dim cmdGetData As New OleDb.OleDbCommand(strSQL, myDAD.myOleConnection)
                Try
                    ' When execution fails, the method leaves with only the fixed items drawn.
                    daReader = cmdGetData.ExecuteReader
                Catch ex As Exception
                    bError = True
                    eMessage = eMessage & "Error executing SQL, please check the parameters setup for the label." & NewLine
                    Exit Sub
                End Try

                Dim retFONT As Integer
                Dim X1 As Integer
                Dim iX, iY As Integer
                Dim bFONTBOLD, bFONTITALIC, bFONTUNDERLINE As Boolean
                Dim fStyle As FontStyle = FontStyle.Regular
                Dim rowFont As Font = Nothing
                ' Every row is drawn at the same coordinates, so a query returning several rows
                ' overprints them.
                While daReader.Read
                    For i = 0 To daReader.FieldCount - 1
                        Dim Lbl As New System.Windows.Forms.Label
                        Dim strStuff As String = ""

                        retFONT = aryPictures.GetUpperBound(0)
                        Lbl.BackColor = Drawing.Color.Transparent
                        Lbl.Text = s3GBCode.FixNull(daReader(i))
                        ' The first control whose column part equals the returned column name
                        ' supplies the position and font; when none matches, iX, iY and myFont
                        ' keep the values from the previous match.
                        For X1 = 0 To aryPictures.GetUpperBound(0)
                            strStuff = aryPictures(X1, 1) & " = " & daReader.GetName(i)
                            If aryPictures(X1, 1) = daReader.GetName(i) Then
                                iX = CInt(aryPictures(X1, 5))
                                iY = CInt(aryPictures(X1, 4))

                                ' The flags are parsed from "True" or "False"; bold and underline,
                                ' for example, give Bold Or Underline, which is the same result a
                                ' plain Or from Regular would give.
                                fStyle = FontStyle.Regular
                                bFONTBOLD = CType(aryPictures(X1, 11), Boolean)
                                bFONTITALIC = CType(aryPictures(X1, 12), Boolean)
                                bFONTUNDERLINE = CType(aryPictures(X1, 13), Boolean)
                                If bFONTBOLD = True Then
                                    fStyle = FontStyle.Bold
                                End If
                                If bFONTITALIC = True Then
                                    If fStyle <> FontStyle.Regular Then
                                        fStyle = fStyle Or FontStyle.Italic
                                    Else
                                        fStyle = FontStyle.Italic
                                    End If
                                End If
                                If bFONTUNDERLINE = True Then
                                    If fStyle <> FontStyle.Regular Then
                                        fStyle = fStyle Or FontStyle.Underline
                                    Else
                                        fStyle = FontStyle.Underline
                                    End If
                                End If
                                ' The previous row font is disposed before it is replaced, and
                                ' myFont points to the new one, so it is only released after the
                                ' reader loop ends.
                                If rowFont IsNot Nothing Then rowFont.Dispose()
                                rowFont = New Font(CType(aryPictures(X1, 9), String), CType(aryPictures(X1, 10), Single), fStyle)
                                myFont = rowFont
                                Exit For
                            End If

                        Next
                        grfx.DrawString(Lbl.Text, myFont, Drawing.Brushes.Black, iX, iY)
                        Lbl.Width = Lbl.Text.Length * 3
                    Next
                End While
                If rowFont IsNot Nothing Then rowFont.Dispose()

                ' HasRows is checked after the loop, so an empty result draws nothing from the
                ' query and reports the missing data without a trailing NewLine.
                If Not daReader.HasRows Then
                    bError = True
                    eMessage &= "No item information found, please check the parameter values entered."
                    daReader.Close()
                    Exit Sub
                End If

                daReader.Close()
                ' The docket text uses the font stored for the last docket control, and the
                ' trailing comma is removed before getWorkString builds the text; sNumLbls is
                ' always empty here.
                If Not docketString = "" Then

                    fStyle = FontStyle.Regular
                    bFONTBOLD = CType(aryPictures(iDocketPos, 11), Boolean)
                    bFONTITALIC = CType(aryPictures(iDocketPos, 12), Boolean)
                    bFONTUNDERLINE = CType(aryPictures(iDocketPos, 13), Boolean)
                    If bFONTBOLD = True Then
                        fStyle = FontStyle.Bold
                    End If
                    If bFONTITALIC = True Then
                        If fStyle <> FontStyle.Regular Then
                            fStyle = fStyle Or FontStyle.Italic
                        Else
                            fStyle = FontStyle.Italic
                        End If
                    End If
                    If bFONTUNDERLINE = True Then
                        If fStyle <> FontStyle.Regular Then
                            fStyle = fStyle Or FontStyle.Underline
                        Else
                            fStyle = FontStyle.Underline
                        End If
                    End If
                    myFont = New Font(CType(aryPictures(iDocketPos, 9), String), CType(aryPictures(iDocketPos, 10), Single), fStyle)
                    docketString = docketString.Substring(0, docketString.Length - 1)

                    Dim sTmp As String = getWorkString(sNumLbls, docketString)
                    grfx.DrawString(sTmp, myFont, Drawing.Brushes.Black, aryDocketItem(0), aryDocketItem(1))
                End If

                ' The routing text follows the same steps, using the row and position of the last
                ' routing control and getRoutingString.
                If Not routingString = "" Then
                    fStyle = FontStyle.Regular
                    bFONTBOLD = CType(aryPictures(iRoutingPos, 11), Boolean)
                    bFONTITALIC = CType(aryPictures(iRoutingPos, 12), Boolean)
                    bFONTUNDERLINE = CType(aryPictures(iRoutingPos, 13), Boolean)
                    If bFONTBOLD = True Then
                        fStyle = FontStyle.Bold
                    End If
                    If bFONTITALIC = True Then
                        If fStyle <> FontStyle.Regular Then
                            fStyle = fStyle Or FontStyle.Italic
                        Else
                            fStyle = FontStyle.Italic
                        End If
                    End If
                    If bFONTUNDERLINE = True Then
                        If fStyle <> FontStyle.Regular Then
                            fStyle = fStyle Or FontStyle.Underline
                        Else
                            fStyle = FontStyle.Underline
                        End If
                    End If
                    myFont = New Font(CType(aryPictures(iRoutingPos, 9), String), CType(aryPictures(iRoutingPos, 10), Single), fStyle)
                    routingString = routingString.Substring(0, routingString.Length - 1)
                    Dim sTmp As String = getRoutingString(sNumLbls, routingString)
                    grfx.DrawString(sTmp, myFont, Drawing.Brushes.Black, aryRouting(0), aryRouting(1))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the SQL data type of a "table.column" name in information_schema and maps it to a
    ''' .NET type; a name with no match or an unlisted type falls back to String.
    ''' </summary>
    Public Function getParamType(ByVal fName As String) As Type
        Dim ftype As Type = GetType(System.String)
        Dim strType As String
        Dim strSQL As String = "SELECT DATA_TYPE from information_schema.columns WHERE TABLE_NAME + '.' + COLUMN_NAME = ?"
        Dim cmdGetType As New OleDb.OleDbCommand(strSQL, myDAD.myOleConnection)
        ' OleDb binds parameters by position to the "?" placeholder, so the parameter's name has
        ' no effect; a Nothing name is sent as an empty string.
        cmdGetType.Parameters.AddWithValue("@fName", If(fName, ""))
        strType = s3GBCode.FixNull(cmdGetType.ExecuteScalar)

        Select Case strType
            ' bigint, int and smallint all map to Int32, and float and decimal both map to Double.
            Case "bigint", "int", "smallint"
                ftype = GetType(System.Int32)
            Case "bit"
                ftype = GetType(System.Boolean)
            Case "char"
                ftype = GetType(System.Char)
            Case "datetime"
                ftype = GetType(System.DateTime)
            Case "float", "decimal"
                ftype = GetType(System.Double)
            Case "nchar", "nvarchar", "text", "varchar"
                ftype = GetType(System.String)
        End Select

        Return ftype
    End Function

End Class
