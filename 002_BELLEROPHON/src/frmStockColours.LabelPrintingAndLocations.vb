' Runs the colours tab of the stock form. It removes ticked colours along with their stock levels,
' prints one barcode label per ticked colour, and steps through or adds storage locations for the
' focused colour. Ticked rows are read by briefly filtering grdViewColours to checked rows and
' then clearing the filter. Label printing hands each colour to the PrintPage handler through the
' shared field selColourID, which is set before every Print call. Location paging keeps its
' position in locationID and in the counter textboxes; Next and Previous look for s3STOCKLOCLEVEL
' rows whose SYSID lies above or below locationID, and adding a location reuses Next to move onto
' the new row.
Imports BELLEROPHON
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports IDAutomation.Windows.Forms.LinearBarCode

Partial Public Class frmStockColours
    Inherits System.Windows.Forms.Form

    Private Sub btnRemColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemColour.Click

        ' The whole removal is gated on this button's access check; without access nothing runs,
        ' including the filter reset at the end.
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then

            Dim sCMD As OleDbCommand
            Dim i As Integer, sSQL As String, iColId As Integer, row As DataRow

            i = 0
            sCMD = New OleDbCommand
            sSQL = ""
            iColId = 0
            sCMD.Connection = myDad.myOleConnection

            ' Removal proceeds only when the confirmation dialog returns 1; any other answer skips
            ' straight to clearing the filter.
            If cMsgBox("OK", "Cancel", "Please confirm that you wish to remove the ticked colours?", "Confirm Removal of Colours", False, False) = 1 Then

                ' Filtering to ticked rows makes RowCount and the indices 0 to RowCount-1 used
                ' below cover only the checked colours.
                grdViewColours.ActiveFilterString = "[Check] = True"

                If grdViewColours.RowCount > 0 Then

                    For i = 0 To grdViewColours.RowCount - 1

                        row = grdViewColours.GetDataRow(i)

                        If row("Check") = True Then
                            ' The colour's S3COLOURS SYSID is found by name, with single quotes
                            ' doubled so a name such as O'Neil becomes O''Neil inside the SQL
                            ' literal.
                            sCMD.CommandText = "SELECT SYSID FROM S3STOCKCOLOURS WHERE SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(row("COLOUR").ToString, "'", "''") & "'", myDad)
                            ' iColId is the s3STOCKCOLOURS link SYSID, not the colour's own SYSID.
                            ' It is read now, while the link row still exists, because the deletes
                            ' are only queued and run after the loop.
                            iColId = FixNullInt(sCMD.ExecuteScalar())
                            ' Statements build up as one semicolon-separated batch, so two ticked
                            ' colours give four DELETE statements sent together.
                            sSQL = sSQL & "DELETE FROM S3STOCKCOLOURS WHERE SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(row("COLOUR").ToString, "'", "''") & "'", myDad) & ";"
                            ' s3STOCKLEVELS rows store the stock-colour link id in SCOLOURID,
                            ' which is why iColId is used here rather than the colour id from the
                            ' line above.
                            sSQL &= "DELETE FROM s3STOCKLEVELS WHERE SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & iColId & ";"
                        End If

                    Next

                    sCMD.CommandText = sSQL

                    Try
                        ' The batch runs in one call. On an exception only a message is shown and
                        ' updateMade is skipped, but updatePage and ColourChanged still run so the
                        ' grid shows whatever was actually removed.
                        sCMD.ExecuteScalar()
                        frmStock.updateMade()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Errror removing colours", "Error", True, True)
                    End Try

                    updatePage(frmStock.recordID)
                    ColourChanged()
                Else
                    cMsgBoxOK("OK", "No colours have been ticked.", "Error", True, True)
                End If

            End If

            ' The filter is cleared on every path inside the access check, including cancel and
            ' nothing ticked.
            grdViewColours.ActiveFilterString = ""

        End If
    End Sub

    ''' <summary>
    ''' Returns the average sCOST across the item's colour rows, with null costs counted as 0, only
    ''' when type is "Cost" and colour is True; every other combination returns 0. For example,
    ''' costs 10, null and 20 average to (10+0+20)/3 = 10.
    ''' </summary>
    Public Function itemAverage(ByVal stockID As Integer, ByVal type As String, ByVal colour As Boolean) As Double

        itemAverage = 0

        Dim sCMD As New OleDbCommand
        sCMD.Connection = myDad.myOleConnection

        Select Case type
            Case "Cost"
                If colour = True Then
                    sCMD.CommandText = "SELECT AVG(ISNULL(sCOST,0)) AS AVGCOSTPRICE FROM s3STOCKCOLOURS WHERE sSTOCKID=" & stockID
                    itemAverage = FixNullDbl(sCMD.ExecuteScalar())
                Else
                End If

            Case "List"

                If colour = True Then
                Else
                End If

        End Select

    End Function

#Region " Unmanaged Printing "

#Region " Available without Control Values"

    ''' <summary>
    ''' Prints one label per ticked colour, each as its own print job.
    ''' </summary>
    Private Sub btnColPrintLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColPrintLabel.Click

        grdViewColours.ActiveFilterString = "[Check] = True"
        Dim i As Integer = 0
        Dim row As DataRow
        If grdViewColours.RowCount > 0 Then
            For i = 0 To grdViewColours.RowCount - 1
                row = grdViewColours.GetDataRow(i)
                ' selColourID must be set before Print, because PrintDocumentOnPrintPageFromDLL
                ' reads it to choose the barcode and the colour name for this label.
                selColourID = GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(row("Colour").ToString, "'", "''") & "'", myDad)

                Dim docToPrint As New System.Drawing.Printing.PrintDocument
                docToPrint.DocumentName = "Printing a Barcode"
                Dim pdStdInstalledPrinter As New PrintDialog
                ' Each job takes its paper size from the default page settings of a freshly
                ' created PrintDialog.
                docToPrint.DefaultPageSettings.PaperSize = pdStdInstalledPrinter.PrinterSettings.DefaultPageSettings.PaperSize
                AddHandler docToPrint.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
                ' The label setup is checked inside the loop, so a missing setup shows the message
                ' once per ticked colour and prints nothing. labelID serves only as a zero or
                ' non-zero test.
                Dim labelID As Integer = GetID("SYSLABELTABLES", "AGLABELTABLES", "sForms = 'Colours Label'", myDad)
                If labelID = 0 Then
                    cMsgBoxOK("OK", "No label has been setup for this form, please go into the stock label screen.", "Error", True, True)
                Else
                    docToPrint.Print()
                End If
            Next

        Else
            ' This runs when the ticked filter leaves no rows.
            cMsgBoxOK("Ok", "You must select a Colour from the List.", "No Colour Selected", False, False)
        End If

        grdViewColours.ActiveFilterString = ""

    End Sub

    ''' <summary>
    ''' Draws a single label page for the colour in selColourID and the stock record open in
    ''' frmStock.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As System.Object, ByVal ppea As Drawing.Printing.PrintPageEventArgs)

        Dim sCMD As New OleDbCommand
        sCMD.Connection = myDad.myOleConnection
        Dim sSQL As String = ""
        With Me
            Dim g As Graphics = ppea.Graphics
            ' With millimetre units and scale 1, every coordinate below is in mm from the page
            ' origin; for example, the barcode sits 10 mm across and 38 mm down.
            g.PageUnit = GraphicsUnit.Millimeter
            g.PageScale = 1
            Dim fontVal As New System.Drawing.Font("Tahoma", 9.75, System.Drawing.FontStyle.Bold)
            Dim fontHead As New System.Drawing.Font("Tahoma", 15.75, System.Drawing.FontStyle.Bold)
            Dim barCode As New Barcode()
            'BARCODE CODE
            Dim sSQLStk As String = ""
            ' Each value starts as "na" and keeps it if the query returns no row; because the read
            ' errors are swallowed, fields read before a failure keep their values and later ones
            ' stay "na".
            Dim sDesc, sX, sY, sZ, sHandling, sMAterial As String
            sDesc = "na"
            sX = "na"
            sY = "na"
            sZ = "na"
            sHandling = "na"
            sMAterial = "na"
            ' Left joins keep the description row even when the item has no structure or material
            ' row; the material description is aliased sDESCMAT so it does not collide with the
            ' other description columns.
            sSQLStk = "SELECT s3STOCKDESCRIPTION.*, s3STOCKSTRUCTURE.*, s3MATERIALTYPE.sDESCRIPTION as sDESCMAT " & _
                    "FROM s3STOCKDESCRIPTION " & _
                    "LEFT OUTER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN " & _
                     "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID " & _
                      "WHERE s3STOCKDESCRIPTION.sSTOCKID=" & frmStock.recordID
            Dim rsStock As New ADODB.Recordset
            rsStock.Open(sSQLStk, myDad.myConnection, CursorTypeEnum.adOpenDynamic)
            Try
                rsStock.MoveFirst()
                sDesc = rsStock.Fields("sSHORTDESC").Value.ToString
                sX = rsStock.Fields("sX").Value.ToString
                sY = rsStock.Fields("sY").Value.ToString
                sZ = rsStock.Fields("sZ").Value.ToString
                sHandling = rsStock.Fields("sHANDING").Value.ToString
                sMAterial = rsStock.Fields("sDESCMAT").Value.ToString

            Catch ex As Exception
            End Try
            rsStock.Close()

            ' The barcode encodes the SYSID of the s3STOCKLEVELS row for this stock whose
            ' sCOLOURID equals the stock-colour link row for selColourID, which matches how the
            ' removal code keys stock levels.
            sSQL = "SELECT SYSID FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID="
            sSQL = sSQL & " (SELECT     s3STOCKCOLOURS.SYSID"
            sSQL = sSQL & " FROM         s3COLOURS INNER JOIN"
            sSQL = sSQL & " s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID"
            sSQL = sSQL & " WHERE sStockID=" & frmStock.recordID & " AND s3STOCKCOLOURS.SCOLOURID = " & selColourID & ")"

            sCMD.CommandText = sSQL
            Dim sCode As String = FixNull(sCMD.ExecuteScalar())

            barCode.DataToEncode = sCode
            barCode.RefreshPrinterDPI()
            ''print small
            Dim img As System.Drawing.Imaging.Metafile
            img = barCode.Picture
            ' The text block is drawn from 3 mm to 30 mm down, so the barcode at 38 mm falls below
            ' all of it.
            g.DrawImage(img, 10, 38)
            ';print the main in bold below barcode
            g.DrawString(frmStock.txtStockCode.Text, fontHead, Brushes.Black, 2, 3)
            g.DrawString(sDesc, fontVal, Brushes.Black, 2, 10)
            g.DrawString(sMAterial, fontVal, Brushes.Black, 2, 15)
            ' The colour name is looked up again from selColourID rather than taken from the grid
            ' row.
            g.DrawString(GetText("CNAME", "S3COLOURS", "SYSID = " & selColourID, myDad), fontVal, Brushes.Black, 2, 20)

            ' X, Y and Z share one line, spaced 15 mm apart at 2, 17 and 32 mm.
            g.DrawString("X: " & sX, fontVal, Brushes.Black, 2, 25)
            g.DrawString("Y: " & sY, fontVal, Brushes.Black, 17, 25)
            g.DrawString("Z: " & sZ, fontVal, Brushes.Black, 32, 25)

            g.DrawString("Handing: " & sHandling, fontVal, Brushes.Black, 2, 30)
        End With

    End Sub

#End Region

#End Region ' Unmanaged Printing

#Region " Location Routines "

    ''' <summary>
    ''' Moves the location display back to the previous stock level row for the focused colour.
    ''' </summary>
    Private Sub btnColourPrevLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColourPrevLoc.Click

        Dim sSQL As String

        'Added saving function
        If frmStock.txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
            If frmStock.savePrompt("record") = True Then
                saveChanges(frmStock.recordID)
                frmStock.updatePrompt(False, "colours")
            End If
            frmStock.updatePrompt(False, "colours")
        End If

        Dim iID As Integer
        Dim iID2 As Integer
        If txtColourLocation.Text <> "" Then
            ' Stepping back happens only while the counter is above 1; at position 1 the button
            ' does nothing.
            If txtColourLocation.Text > 1 Then
                Dim sCMD As New ADODB.Recordset
                Dim sCMD2 As New ADODB.Recordset
                sSQL = ""
                Dim row As DataRow = grdViewColours.GetDataRow(grdViewColours.FocusedRowHandle)
                iID = GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(row("Colour").ToString, "'", "''") & "'", myDad)
                ' iID2 is the s3STOCKCOLOURS link SYSID, which s3STOCKLOCLEVEL stores in
                ' sCOLOURID.
                iID2 = GetID("SYSID", "S3STOCKCOLOURS", "SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & iID, myDad)

                sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & iID2
                ' The previous row is the highest SYSID below locationID, found by descending
                ' order and taking the first record. For example, with rows 5, 9 and 14 and
                ' locationID 14, this lands on 9.
                sSQL &= " AND SYSID <" & locationID & " ORDER BY SYSID DESC"
                sCMD.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                If sCMD.RecordCount > 0 Then
                    sCMD.MoveFirst()
                    txtColourLocation.Text = FixNullInt(txtColourLocation.Text) - 1
                    txtColourLevAtLoc.Text = FixNullInt(sCMD.Fields("sNOATLOCATION").Value.ToString)
                    ' locationID and locID move to the row now shown, so the next step is measured
                    ' from it.
                    locationID = FixNullInt(sCMD.Fields("SYSID").Value)
                    locID = FixNullInt(sCMD.Fields("SLOCATIONID").Value.ToString)
                    sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & sCMD.Fields("sLOCATIONID").Value.ToString
                    sCMD2.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                    If sCMD2.RecordCount > 0 Then
                        sCMD.MoveFirst()
                        txtColourBase.Text = FixNull(sCMD2.Fields("BASE").Value.ToString)
                        txtColourRow.Text = FixNull(sCMD2.Fields("ROW").Value.ToString)
                        txtColourRack.Text = FixNull(sCMD2.Fields("RACK").Value.ToString)
                        txtColourBay.Text = FixNull(sCMD2.Fields("BAY").Value.ToString)

                    Else
                        ' When the level row points at a missing location, the view resets to
                        ' position 0 of 0 with "na" fields and locationID 0.
                        txtColourLocationMax.Text = "0"
                        txtColourLocation.Text = "0"
                        txtColourLevAtLoc.Text = "na"
                        locationID = 0
                        txtColourBase.Text = "na"
                        txtColourRow.Text = "na"
                        txtColourRack.Text = "na"
                        txtColourBay.Text = "na"

                    End If

                    sCMD2.Close()
                Else
                    ' The same reset applies when no earlier level row exists.
                    txtColourLocationMax.Text = "0"
                    txtColourLocation.Text = "0"
                    txtColourLevAtLoc.Text = "na"
                    locationID = 0
                    txtColourBase.Text = "na"
                    txtColourRow.Text = "na"
                    txtColourRack.Text = "na"
                    txtColourBay.Text = "na"

                End If

                sCMD.Close()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Moves the location display forward to the next stock level row for the focused colour,
    ''' saving or clearing pending edits first as Previous does.
    ''' </summary>
    Private Sub btnColourNextLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColourNextLoc.Click

        Dim iID As Integer
        Dim iID2 As Integer
        If frmStock.txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
            If frmStock.savePrompt("record") = True Then
                saveChanges(frmStock.recordID)
                frmStock.updatePrompt(False, "colours")
            End If
            frmStock.updatePrompt(False, "colours")
        End If
        ' Val turns a blank counter into 0. Forward steps are allowed only while the counter is
        ' below a non-blank maximum.
        If Val(txtColourLocation.Text) < Val(txtColourLocationMax.Text) And txtColourLocationMax.Text <> "" Then
            Dim sSQL As String, sCMD As New ADODB.Recordset, sCMD2 As New ADODB.Recordset
            sSQL = ""
            Dim row As DataRow = grdViewColours.GetDataRow(grdViewColours.FocusedRowHandle)
            iID = GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(row("Colour").ToString, "'", "''") & "'", myDad)
            iID2 = GetID("SYSID", "S3STOCKCOLOURS", "SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & iID, myDad)

            sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & iID2
            ' The next row is the lowest SYSID above locationID. After a reset, locationID is 0,
            ' so with rows 5, 9 and 14 the first click lands on 5.
            sSQL &= " AND SYSID >" & locationID & " ORDER BY SYSID ASC"
            sCMD.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

            If sCMD.RecordCount > 0 Then
                sCMD.MoveFirst()
                txtColourLocation.Text = Val(txtColourLocation.Text) + 1
                txtColourLevAtLoc.Text = sCMD.Fields("sNOATLOCATION").Value.ToString
                ' The SYSID text is implicitly converted back to the numeric locationID.
                locationID = sCMD.Fields("SYSID").Value.ToString
                sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & sCMD.Fields("sLOCATIONID").Value.ToString
                sCMD2.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                If sCMD2.RecordCount > 0 Then
                    sCMD.MoveFirst()
                    txtColourBase.Text = sCMD2.Fields("BASE").Value.ToString
                    txtColourRow.Text = sCMD2.Fields("ROW").Value.ToString
                    txtColourRack.Text = sCMD2.Fields("RACK").Value.ToString
                    txtColourBay.Text = sCMD2.Fields("BAY").Value.ToString
                    ' The location fields are enabled only when a location row is found; both
                    ' reset paths below disable them and fill them with "na".
                    txtColourBase.Enabled = True
                    txtColourRow.Enabled = True
                    txtColourRack.Enabled = True
                    txtColourBay.Enabled = True
                    txtColourLevAtLoc.Enabled = True
                Else
                    txtColourLocationMax.Text = "0"
                    txtColourLocation.Text = "0"
                    txtColourLevAtLoc.Text = "na"
                    locationID = 0
                    txtColourBase.Text = "na"
                    txtColourRow.Text = "na"
                    txtColourRack.Text = "na"
                    txtColourBay.Text = "na"
                    txtColourBase.Enabled = False
                    txtColourRow.Enabled = False
                    txtColourRack.Enabled = False
                    txtColourBay.Enabled = False
                    txtColourLevAtLoc.Enabled = False
                End If
                sCMD2.Close()
            Else
                txtColourLocationMax.Text = "0"
                txtColourLocation.Text = "0"
                txtColourLevAtLoc.Text = "na"
                locationID = 0
                txtColourBase.Text = "na"
                txtColourRow.Text = "na"
                txtColourRack.Text = "na"
                txtColourBay.Text = "na"
                txtColourBase.Enabled = False
                txtColourRow.Enabled = False
                txtColourRack.Enabled = False
                txtColourBay.Enabled = False
                txtColourLevAtLoc.Enabled = False
            End If
            sCMD.Close()
        End If

    End Sub

    ''' <summary>
    ''' Adds a location to the focused colour after checking access, a selected row, the user's
    ''' chosen location and that the pair does not already exist.
    ''' </summary>
    Private Sub btnColourNewLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColourNewLoc.Click


        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then

            ' A negative handle means no data row is focused, so no colour is selected.
            If grdViewColours.FocusedRowHandle >= 0 Then
                If frmStock.bLoading = False Then Cursor.Current = Cursors.WaitCursor

                'add another location to the current selected colour
                Dim i As Integer = 0
                Dim row As DataRow = grdViewColours.GetDataRow(grdViewColours.FocusedRowHandle)
                Dim sCMD As New OleDbCommand
                Dim sSQL As String = "SELECT * FROM S3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY"
                ' The lookup's chosen SYSID becomes locID; a result of 0 is treated as no choice,
                ' and the method ends.
                locID = ShowLookupGrid(myDad, sSQL, txtColourBase, "BASE", "SYSID", True)
                sCMD.Connection = myDad.myOleConnection
                If locID = 0 Then
                    Exit Sub
                Else

                    ' The duplicate check and the insert both use the form-level colID2 as the
                    ' stock-colour link id, so colID2 must already refer to the focused colour.
                    sCMD.CommandText = "SELECT COUNT(SYSID) FROM s3STOCKLOCLEVEL WHERE SSTOCKID = " & frmStock.recordID & " AND SLOCATIONID = " & locID & " AND SCOLOURID = " & colID2
                    Try
                        If sCMD.ExecuteScalar() > 0 Then
                            cMsgBoxOK("OK", "That colour already has that location.", "Location already exists", True, True)
                        Else

                            If cMsgBox("Yes", "No", "Add this New Location for the Item?", "Confirm New Location", False, False) = 1 Then

                                txtColourBase.Enabled = True
                                txtColourRow.Enabled = True
                                txtColourRack.Enabled = True
                                txtColourBay.Enabled = True
                                txtColourLevAtLoc.Enabled = True

                                ' The location fields are filled from the chosen S3STOCKLOCATIONS
                                ' row before the insert runs.
                                txtColourRow.Text = GetText("ROW", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
                                txtColourBay.Text = GetText("BAY", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
                                txtColourBase.Text = GetText("BASE", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
                                txtColourRack.Text = GetText("RACK", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)

                                Dim lngnewSeed As Long
                                Dim sSeed As String
                                lngnewSeed = GetNewSeed(myDad)
                                sSeed = lngnewSeed.ToString
                                ' The new level row starts with 0 units at the location.
                                sCMD.CommandText = "INSERT INTO s3STOCKLOCLEVEL (SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID) VALUES (" & GetNewSeed(myDad) & ", " & frmStock.recordID & ", " & locID & "," & "0," & colID2 & ")"
                                Try
                                    sCMD.ExecuteScalar()
                                    GetColourLevels(colID2)

                                    ' Next advances one row per click and stops once the counter
                                    ' reaches txtColourLocationMax, so clicking it Max+1 times
                                    ' leaves the view on the last row in SYSID order.
                                    For i = 0 To FixNullInt(txtColourLocationMax.Text)
                                        btnColourNextLoc.PerformClick()
                                    Next
                                    ' Any failure in the insert or the refresh is ignored silently
                                    ' and updateMade is skipped.
                                    frmStock.updateMade()
                                Catch ex As Exception

                                End Try

                            End If

                        End If
                    Catch ex As Exception

                    End Try

                End If

                ' The arrow cursor is restored under the same not-loading condition that set the
                ' wait cursor.
                If frmStock.bLoading = False Then Cursor.Current = Cursors.Arrow

            Else
                ' This runs when no colour row is focused.
                cMsgBoxOK("OK", "You must Select a Colour from above for the New Location.", "New Location Error", True, True)
            End If

        End If

    End Sub

#End Region

End Class
