' Shows stock levels and warehouse location for the colour focused in the colours grid, and lets a
' user attach more colours to the current stock record. ColourChanged responds to the grid focus:
' it turns the colour name into a colour SYSID, then into the stock-colour SYSID, fills the
' free-stock box and calls GetColourLevels. GetColourLevels reads the levels row and the first
' location row for that stock-colour pair. btnAddColour_Click builds a batch of inserts into
' S3STOCKCOLOURS and S3STOCKLEVELS, runs it on the OLE DB connection and then calls updatePage.
' The form fields selColourID, colID, colID2, locationID, bNewInfo, bUpdate and bLoading carry
' state between these calls, and frmStock supplies the record ID and the save prompts.
Imports System.Data.OleDb

Imports ADODB

Partial Public Class frmStockColours
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps three IDs in step. selColourID and colID hold the S3COLOURS SYSID found by colour
    ''' name, and colID2 holds the S3STOCKCOLOURS SYSID for frmStock.recordID and that colour. There
    ''' are three cases: a different colour is focused while frmStock has an unsaved update, a
    ''' different colour is focused with nothing pending, or the same colour is refocused and only
    ''' its stock and levels are reread.
    ''' </summary>
    Public Sub ColourChanged()

        ' With no rows, the Else branch clears the IDs and calls GetColourLevels(0), so the level
        ' and location boxes are blanked.
        If Me.grdViewColours.RowCount > 0 Then
            Dim myOleCommand As New OleDbCommand
            Dim currRow As DataRow

            ' The focused row's "Colour" column drives every lookup below, and its "Cost" column
            ' fills the cost box.
            currRow = grdViewColours.GetDataRow(grdViewColours.FocusedRowHandle)

            ' Single quotes in the name are doubled so it fits inside the SQL literal, so O'Neil
            ' becomes O''Neil. VB's And does not short-circuit, so the GetID lookup runs even when
            ' the prompt text does not match.
            If frmStock.txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" And selColourID <> GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(currRow("Colour").ToString, "'", "''") & "'", myDad) And bUpdate Then
                Dim bSaved As Boolean
                ' Changes are saved only when savePrompt returns True, but updatePrompt(False,
                ' "colours") still runs afterwards in either case, so the pending-update state is
                ' cleared whether or not the user saved.
                bSaved = frmStock.savePrompt("record")
                If bSaved Then
                    saveChanges(frmStock.recordID)
                    frmStock.updatePrompt(False, "colours")
                End If
                frmStock.updatePrompt(False, "colours")
                bUpdate = False
                ' bNewInfo is raised while the boxes are refilled from the database and lowered
                ' once GetColourLevels has finished.
                bNewInfo = True
                selColourID = GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(currRow("Colour").ToString, "'", "''") & "'", myDad)
                colID = selColourID
                ' S3STOCKLEVELS.SCOLOURID is matched against this stock-colour SYSID, not the raw
                ' colour ID, which is why the levels query and GetColourLevels receive colID2.
                colID2 = GetID("SYSID", "S3STOCKCOLOURS", "SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & colID, myDad)
                myOleCommand.Connection = myDad.myOleConnection
                ' Free stock is total current minus total allocated. For example, rows with
                ' current 10 and 4 and allocated 3 and 0 give 11. With no rows SUM yields NULL,
                ' which is passed through FixNullInt.
                myOleCommand.CommandText = "SELECT SUM(SCURRENT)- SUM(sALLOCATED) FROM S3STOCKLEVELS WHERE SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & colID2
                txtColourStock.Text = FixNullInt(myOleCommand.ExecuteScalar)
                txtColoursInfo.Text = frmStock.txtStockCode.Text & " in " & currRow("Colour")
                ' In this branch the cost is always formatted to two decimals, without the
                ' positive-cost check used below.
                txtColoursCost.Text = FixNullDbl(Format(currRow("Cost"), "0.00"))
                GetColourLevels(colID2)
                bNewInfo = False
            Else
                If selColourID <> GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(currRow("Colour").ToString, "'", "''") & "'", myDad) Then
                    bUpdate = False
                    bNewInfo = True
                    selColourID = GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(currRow("Colour").ToString, "'", "''") & "'", myDad)
                    colID = selColourID
                    colID2 = GetID("SYSID", "S3STOCKCOLOURS", "SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & colID, myDad)
                    myOleCommand.Connection = myDad.myOleConnection
                    myOleCommand.CommandText = "SELECT SUM(SCURRENT)- SUM(sALLOCATED) FROM S3STOCKLEVELS WHERE SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & colID2
                    txtColourStock.Text = FixNullInt(myOleCommand.ExecuteScalar)

                    txtColoursInfo.Text = frmStock.txtStockCode.Text & " in " & currRow("Colour")

                    ' Only a positive cost is shown with two decimals. A zero or missing cost is
                    ' written through FixNullDbl unformatted.
                    If FixNullDbl(currRow("Cost")) > 0 Then
                        txtColoursCost.Text = FixNullDbl(Format(currRow("Cost"), "0.00"))

                    Else
                        txtColoursCost.Text = FixNullDbl(currRow("Cost"))
                    End If
                    GetColourLevels(colID2)
                    bNewInfo = False

                Else
                    ' The same colour was refocused, so the IDs stay as they are and only free
                    ' stock and levels are reread. The info and cost boxes keep their text.
                    bNewInfo = True
                    myOleCommand.Connection = myDad.myOleConnection
                    myOleCommand.CommandText = "SELECT SUM(SCURRENT)- SUM(sALLOCATED) FROM S3STOCKLEVELS WHERE SSTOCKID = " & frmStock.recordID & " AND SCOLOURID = " & colID2
                    txtColourStock.Text = FixNullInt(myOleCommand.ExecuteScalar)
                    GetColourLevels(colID2)
                    bNewInfo = False
                    bUpdate = False
                End If
            End If
            ' This runs after GetColourLevels, so these boxes end up enabled even when
            ' GetColourLevels disabled them for lack of a level or location row.
            txtColourLocationMax.Enabled = True
            txtColourLocation.Enabled = True
            txtColourBase.Enabled = True
            txtColourRow.Enabled = True
            txtColourRack.Enabled = True
            txtColourBay.Enabled = True
            txtColourLevAtLoc.Enabled = True

        Else
            txtColourLocationMax.Enabled = False
            txtColourBase.Enabled = False
            txtColourRow.Enabled = False
            txtColourRack.Enabled = False
            txtColourBay.Enabled = False
            txtColourLevAtLoc.Enabled = False

            ' A locationID of 0 means no S3STOCKLOCLEVEL row is selected.
            locationID = 0
            ' The selected colour and stock-colour IDs are cleared so the next focused row is
            ' set again from that row.
            selColourID = 0
            colID = 0
            colID2 = 0
            GetColourLevels(0)
        End If
    End Sub

    ''' <summary>
    ''' Fills the level boxes from the first S3STOCKLEVELS row for the stock record and the given
    ''' stock-colour ID, then shows how many S3STOCKLOCLEVEL rows exist and details the lowest-SYSID
    ''' one. bLoading stays True for the whole run. Passing 0 matches no rows and blanks everything.
    ''' </summary>
    Private Sub GetColourLevels(ByVal colourID As Long)

        Dim rsTemp As ADODB.Recordset
        Dim rsTemp2 As ADODB.Recordset
        bLoading = True
        rsTemp = New ADODB.RecordsetClass
        rsTemp2 = New ADODB.RecordsetClass

        Dim SQLString As String
        Dim rsTempLevelsLocation As ADODB.Recordset
        rsTempLevelsLocation = New ADODB.RecordsetClass

        SQLString = "SELECT * FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colourID

        ' A keyset cursor makes RecordCount report the real row count. A forward-only cursor would
        ' report -1 and fail the > 0 test.
        rsTemp.Open(SQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsTemp.RecordCount > 0 Then
            rsTemp.MoveFirst()
            ' If several levels rows exist, only the first is shown.
            Me.txtColoursMinLevel.Text = rsTemp.Fields("sMINLEVEL").Value.ToString
            Me.txtColoursMaxLevel.Text = rsTemp.Fields("sMAXLEVEL").Value.ToString
            Me.txtColoursAlloc.Text = rsTemp.Fields("sALLOCATED").Value.ToString
            Me.txtColoursUnalloc.Text = FixNullInt(rsTemp.Fields("sUNALLOCATED").Value)
            Me.txtColoursCurrentLevel.Text = FixNullInt(rsTemp.Fields("sCURRENT").Value)
            Me.txtColoursOnOrder.Text = FixNullInt(rsTemp.Fields("sONORDER").Value)

            txtColourBase.Enabled = True
            txtColourRow.Enabled = True
            txtColourRack.Enabled = True
            txtColourBay.Enabled = True
            txtColourLevAtLoc.Enabled = True

            btnColourBase.Enabled = True
            btnColourRemLoc.Enabled = True

            Me.txtColoursMinLevel.Enabled = True
            Me.txtColoursMaxLevel.Enabled = True
            Me.txtColoursAlloc.Enabled = True
            Me.txtColoursCurrentLevel.Enabled = True
            Me.txtColoursOnOrder.Enabled = True
            Me.txtColoursUnalloc.Enabled = True


            ' The barcode encodes the SYSID of the levels row, not the stock or colour ID.
            Barcode1.DataToEncode = rsTemp.Fields("SYSID").Value.ToString

            ' The average is taken over every stock-colour row of currStockID, not only this
            ' colour. ISNULL gives 0 when no costs exist.
            SQLString = "SELECT ISNULL(AVG(sCOST),0) AS AVGCOSTPRICE FROM s3STOCKCOLOURS WHERE sSTOCKID=" & currStockID
            rsTemp2.Open(SQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            txtColourAvCost.Text = Format(rsTemp2.Fields("AVGCOSTPRICE").Value, "0.00")
            Dim sToTalStockVal As Double
            ' Value is the current level times the average cost, so 12 × 2.50 gives "£30.00". Val
            ' turns empty text into 0.
            sToTalStockVal = (Val(txtColoursCurrentLevel.Text) * txtColourAvCost.Text)
            txtColourStockVal.Text = Format(sToTalStockVal, "£0.00")
            rsTemp2.Close()

        Else

            ' The controls enabled here are disabled again below. The net result of this branch is
            ' cleared level boxes, disabled location controls, and stock and cost set to 0.
            Me.txtColourBase.Enabled = True
            Me.txtColourRow.Enabled = True
            Me.txtColourRack.Enabled = True
            Me.txtColourBay.Enabled = True
            Me.txtColourLevAtLoc.Enabled = True

            Me.btnColourBase.Enabled = True
            Me.btnColourRemLoc.Enabled = True

            Me.txtColoursMinLevel.Text = ""
            Me.txtColoursMaxLevel.Text = ""
            Me.txtColoursAlloc.Text = ""
            Me.txtColoursCurrentLevel.Text = ""
            Me.txtColoursOnOrder.Text = ""
            Me.txtColoursUnalloc.Text = ""

            Me.txtColourBase.Enabled = False
            Me.txtColourRow.Enabled = False
            Me.txtColourRack.Enabled = False
            Me.txtColourBay.Enabled = False
            Me.txtColourLevAtLoc.Enabled = False

            Me.btnColourBase.Enabled = False
            Me.btnColourRemLoc.Enabled = False

            Me.txtColourStock.Text = 0
            Me.txtColoursCost.Text = 0
            Me.txtColoursInfo.Text = ""

        End If
        rsTemp.Close()


        '====================================LOCATION SECTION=========================
        SQLString = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colourID & " ORDER BY SYSID ASC"
        ' The same recordset object is reopened after Close, this time for the location rows.
        rsTemp.Open(SQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsTemp.RecordCount > 0 Then
            rsTemp.MoveFirst()
            ' txtColourLocation is a 1-based position among the txtColourLocationMax rows. It
            ' starts at 1, the lowest SYSID given the ORDER BY.
            Me.txtColourLocationMax.Text = rsTemp.RecordCount
            Me.txtColourLocation.Text = "1"
            Me.txtColourLevAtLoc.Text = rsTemp.Fields("sNOATLOCATION").Value.ToString

            ' locationID is the S3STOCKLOCLEVEL row ID, and locID is the S3STOCKLOCATIONS row it
            ' refers to.
            locationID = FixNullInt(rsTemp.Fields("SYSID").Value)
            locID = FixNullInt(rsTemp.Fields("SLOCATIONID").Value)

            ' SYSID picks a single location, whose BASE, ROW, RACK and BAY fill the boxes below.
            SQLString = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & rsTemp.Fields("sLOCATIONID").Value.ToString

            rsTempLevelsLocation.Open(SQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rsTempLevelsLocation.RecordCount > 0 Then
                rsTemp.MoveFirst()
                Me.txtColourBase.Text = FixNull(rsTempLevelsLocation.Fields("BASE").Value.ToString)
                Me.txtColourRow.Text = FixNull(rsTempLevelsLocation.Fields("ROW").Value.ToString)
                Me.txtColourRack.Text = FixNull(rsTempLevelsLocation.Fields("RACK").Value.ToString)
                Me.txtColourBay.Text = FixNull(rsTempLevelsLocation.Fields("BAY").Value.ToString)

                btnColourBase.Enabled = True
                btnColourRemLoc.Enabled = True
                Me.txtColourBase.Enabled = True
                Me.txtColourRow.Enabled = True
                Me.txtColourRack.Enabled = True
                Me.txtColourBay.Enabled = True
                Me.txtColourLevAtLoc.Enabled = True
                Me.btnColourBase.Enabled = True
                Me.btnColourRemLoc.Enabled = True

            Else
                ' A location row that points to no S3STOCKLOCATIONS record gets the same "na" and
                ' disabled state as having no location rows at all.
                txtColourLocationMax.Text = "0"
                txtColourLocation.Text = "0"
                txtColourLevAtLoc.Text = "na"
                locationID = 0
                Me.txtColourBase.Text = "na"
                Me.txtColourRow.Text = "na"
                Me.txtColourRack.Text = "na"
                Me.txtColourBay.Text = "na"
                Me.txtColourBase.Enabled = False
                Me.txtColourRow.Enabled = False
                Me.txtColourRack.Enabled = False
                Me.txtColourBay.Enabled = False
                Me.txtColourLevAtLoc.Enabled = False
                Me.btnColourBase.Enabled = False
                Me.btnColourRemLoc.Enabled = False

            End If
            rsTempLevelsLocation.Close()

        Else
            txtColourLocationMax.Text = "0"
            txtColourLocation.Text = "0"
            txtColourLevAtLoc.Text = "na"
            locationID = 0
            Me.txtColourBase.Text = "na"
            Me.txtColourRow.Text = "na"
            Me.txtColourRack.Text = "na"
            Me.txtColourBay.Text = "na"
            Me.txtColourBase.Enabled = False
            Me.txtColourRow.Enabled = False
            Me.txtColourRack.Enabled = False
            Me.txtColourBay.Enabled = False
            Me.txtColourLevAtLoc.Enabled = False
            Me.btnColourBase.Enabled = False
            Me.btnColourRemLoc.Enabled = False
        End If
        rsTemp.Close()
        '==============================================================================================
        bLoading = False
    End Sub

    ''' <summary>
    ''' Returns at once when CanUserAccessNew, checked against this form and the clicked button's
    ''' name, returns False. The lookup grid returns either a first item of "ALL" or the selected
    ''' colour names.
    ''' </summary>
    Private Sub btnAddColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddColour.Click

        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If

        Dim rsTemp As ADODB.Recordset
        rsTemp = New ADODB.RecordsetClass
        Dim selColour As String = ""
        Dim iCount As Integer = 0
        Dim iStockColourID As Integer = 0
        Dim SQLString As String = "SELECT SYSID, cNAME AS COLOUR, CCODE AS CODE FROM S3COLOURS WHERE CAVAILABLE = 'TRUE' ORDER BY CNAME"
        Dim myOleCommand As New OleDbCommand
        Dim ColourCollection As New Microsoft.VisualBasic.Collection
        ColourCollection = ShowLookupGridMultiSelect(myDad, SQLString, "COLOUR", "CODE", True, 0)
        myOleCommand.Connection = myDad.myOleConnection
        rsTemp.ActiveConnection = myDad.myConnection

        Dim SQLCMD As String = ""
        Dim iID As Integer = 0

        If ColourCollection.Count > 0 Then

            ' The wait cursor is shown only when frmStock is not loading, and the same test guards
            ' the switch back to Arrow.
            If frmStock.bLoading = False Then
                Cursor.Current = Cursors.WaitCursor
            End If


            ' Element 0 of checkType's result becomes iSize, written to sMAXLEVEL, and element 1
            ' becomes iColour, written to sMINLEVEL. An empty array leaves both at 0.
            Dim ss2 As Integer() = frmStock.checkType(currStockID)
            Dim iSize As Integer = 0
            Dim iColour As Integer = 0

            If ss2.Length > 0 Then
                iColour = ss2(1)
                iSize = ss2(0)
            End If

            ' For "ALL", the subquery excludes colours already linked to currStockID, so only
            ' available, unlinked colours are inserted.
            If ColourCollection(1).ToString = "ALL" Then
                myOleCommand.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKCOLOURS"
                rsTemp.Open("SELECT * FROM S3COLOURS WHERE CAVAILABLE = 'TRUE' AND SYSID NOT IN (SELECT SCOLOURID FROM S3STOCKCOLOURS WHERE SSTOCKID = " & currStockID & ") ORDER BY CNAME")

                If rsTemp.EOF = False Then

                    selColour = ""
                    rsTemp.MoveFirst()

                    Do While Not rsTemp.EOF

                        ' Each colour takes one seed for its link row and a second for its levels
                        ' row. The levels row's sCOLOURID stores the link-row seed, which is how
                        ' ColourChanged later finds it through colID2.
                        iStockColourID = GetNewSeed(myDad)

                        selColour = selColour & "INSERT INTO s3STOCKCOLOURS (SYSID, SCOLOURID, SSTOCKID) " & _
                                                "VALUES  (" & iStockColourID & ", " & rsTemp("SYSID").Value & ", " & frmStock.recordID & ");"


                        ' sLOCATION comes from ReturnOne on S3STOCKLOCATIONS with SYSID>1.
                        ' Allocated, current, on-order and unallocated all start at 0.
                        selColour = selColour & "INSERT INTO s3STOCKLEVELS (SYSID,sCOLOURID,sSTOCKID,sLOCATION,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sUNALLOCATED) VALUES  (" & GetNewSeed(myDad) & ", " & iStockColourID & ", " & frmStock.recordID & ", " & CInt(ReturnOne("s3STOCKLOCATIONS", "SYSID", "SYSID>1")) & "," & iSize & "," & iColour & ",0,0,0,0);"

                        rsTemp.MoveNext()
                    Loop
                    ' The inserts are joined with semicolons and sent as one command. On failure a
                    ' message is shown, and updatePage still runs afterwards.
                    myOleCommand.CommandText = selColour
                    Try
                        myOleCommand.ExecuteScalar()
                        frmStock.updateMade()

                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error inserting stock colours", "ERROR", True, True)
                    End Try

                End If
                rsTemp.Close()
            Else
                selColour = ""

                For iCount = 1 To ColourCollection.Count

                    ' Unlike the "ALL" branch, iStockColourID here holds the S3COLOURS ID found by
                    ' name, and iID takes the new link-row seed.
                    iStockColourID = GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(ColourCollection(iCount).ToString, "'", "''") & "'", myDad)
                    myOleCommand.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKCOLOURS WHERE SCOLOURID  = " & iStockColourID & " AND SSTOCKID = " & frmStock.recordID

                    ' Skips colours already linked to frmStock.recordID and IDs that are not
                    ' positive. Choosing Red and Blue when Red is already linked inserts only
                    ' Blue's two rows.
                    If FixNullInt(myOleCommand.ExecuteScalar) = 0 And iStockColourID > 0 Then
                        iID = GetNewSeed(myDad)

                        SQLCMD = "INSERT INTO S3STOCKCOLOURS(SYSID, SCOLOURID, SSTOCKID) VALUES (" & iID & "," & iStockColourID & ", " & frmStock.recordID & ");"
                        selColour = selColour & SQLCMD

                        selColour = selColour & "INSERT INTO s3STOCKLEVELS (SYSID,sCOLOURID,sSTOCKID,sLOCATION,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sUNALLOCATED) VALUES  (" & GetNewSeed(myDad) & ", " & iID & ", " & _
                        frmStock.recordID & ", " & CInt(ReturnOne("s3STOCKLOCATIONS", "SYSID", "SYSID>1")) & "," & iSize & "," & iColour & ",0,0,0,0);"

                    End If
                Next
                myOleCommand.CommandText = selColour
                Try
                    If selColour <> "" Then
                        myOleCommand.ExecuteScalar()
                        frmStock.updateMade()

                    Else
                        ' Nothing new was selected, so the routine returns here, before updatePage
                        ' runs.
                        cMsgBoxOK("OK", "No colours have been added as the stock item is already available in the selected colours.", "Error", True, True)
                        Exit Sub
                    End If
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error inserting stock colours", "ERROR", True, True)
                End Try

            End If

            ' Both branches reach this call with frmStock.recordID after their inserts run or
            ' fail.
            updatePage(frmStock.recordID)

            If frmStock.bLoading = False Then
                Cursor.Current = Cursors.Arrow
            End If

        End If

    End Sub

End Class
