' Handles editing of stock levels per colour and location on the stock colours form, plus a few
' form-wide helpers. Enter in a level box validates the number and lets levelUpdated keep the
' current level and the level at location in step. It then sets bUpdate, so the next Enter calls
' saveChanges, which writes s3STOCKLOCLEVEL and s3STOCKLEVELS and then refreshes through
' frmStock.updateMade, GetColourLevels and ColourChanged. The handlers share form fields that
' identify the record being edited (locationID, colID2, currStockID, frmStock.recordID) and the
' flags bUpdate, bUpdateMade, bCurrChanged, currVal and bLoading. ADDCOLOURS copies a default
' item's colours to a new stock item, and the Load handler attaches hover help to every control.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Card

Partial Public Class frmStockColours
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Removes the selected location-level row for this colour, but only once the stored quantity
    ''' at that location is zero and the user confirms.
    ''' </summary>
    Private Sub btnColourRemLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColourRemLoc.Click
        ' Access is checked against this form's name and the clicked button's name; when access is
        ' refused the handler exits without a message.
        Dim UserAccess As Boolean = s3GBCode.CanUserAccessNew(Me.myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False)
        If UserAccess = False Then
            Exit Sub
        End If

        'remove location from levels if level at location for this loc = 0
        Dim dbcRemLoc As New OleDb.OleDbCommand
        dbcRemLoc.Connection = myDad.myOleConnection

        Dim LocCountAtLoc As Integer = 0

        Try
            ' GetID is asked for the sNOATLOCATION column, so the value tested is the quantity
            ' held at the location rather than an identifier.
            LocCountAtLoc = s3GBCode.GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & locationID, myDad)
            If LocCountAtLoc = 0 Then
                'proceed
                If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove this location?", "Please Confirm", False, False) = 1 Then
                    ' The row is deleted by its own SYSID (locationID), so only the location
                    ' currently shown is removed.
                    dbcRemLoc.CommandText = "DELETE FROM s3STOCKLOCLEVEL WHERE SYSID=" & locationID
                    Try
                        dbcRemLoc.ExecuteScalar()
                        frmStock.updateMade()
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("OK", "Error removing stock location.", "Error", True, True)
                    End Try
                    ' Called whether or not the delete succeeded, so the display is rebuilt from
                    ' the database in both cases.
                    ColourChanged()
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You cannot Remove a Location until you have set the 'Level at Location' to 0.", "Remove Location", False, False)
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error removing stock location.", "Error", True, True)
        End Try
    End Sub

    Private Sub btnColourBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColourBase.Click
        Dim UserAccess As Boolean = s3GBCode.CanUserAccessNew(Me.myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False)
        If UserAccess = False Then
            Exit Sub
        End If

        Dim bPromptOnCancel As Boolean = False
        Dim curRowToChangeLocID As Integer

        ' The current location boxes are kept so that they can be restored when the user cancels
        ' the confirmation.
        Dim sOrigBase As String = txtColourBase.Text
        Dim sOrigRow As String = txtColourRow.Text
        Dim sOrigRack As String = txtColourRack.Text
        Dim sOrigBay As String = txtColourBay.Text

        Dim strLocaSql As String = "SELECT * FROM S3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY"
        ' The lookup grid puts the chosen BASE into txtColourBase and returns the SYSID. The rest
        ' of the handler acts only when that SYSID is above 0.
        locID = s3GBCode.ShowLookupGrid(Me.myDad, strLocaSql, txtColourBase, "BASE", "SYSID", True)
        'get current colour row selected
        Dim CurrentCol As DataRow = grdViewColours.GetDataRow(grdViewColours.FocusedRowHandle)

        ' Single quotes in the colour name are doubled so that a name containing an apostrophe
        ' still forms a valid SQL literal.
        curRowToChangeLocID = s3GBCode.GetID("SYSID", "S3COLOURS", "CNAME = '" & Replace(CurrentCol.Item("Colour").ToString, "'", "''") & "'", myDad)
        Dim dbcChangeLoc As New OleDb.OleDbCommand
        dbcChangeLoc.Connection = myDad.myOleConnection

        If locID > 0 Then
            ' bPromptOnCancel is set only when no edit is pending and frmStock is not already
            ' asking for a save. The cancel branch calls updatePrompt only in that case.
            If bUpdate = False And frmStock.txtRecInfo.Text <> "PLEASE SAVE YOUR UPDATE" Then bPromptOnCancel = True
            ' The four boxes are filled from the chosen location before the confirmation box
            ' appears, so the user sees the new place while deciding.
            txtColourBase.Text = s3GBCode.GetText("BASE", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
            txtColourRow.Text = s3GBCode.GetText("ROW", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
            txtColourRack.Text = s3GBCode.GetText("RACK", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
            txtColourBay.Text = s3GBCode.GetText("BAY", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)

            If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish to change the location of this stock item?", "Confirm Location Change", False, False) = 1 Then
                ' Moves the existing location-level row to the new location instead of creating a
                ' new row. The move is limited to the current stock record and the location row
                ' now shown.
                dbcChangeLoc.CommandText = "UPDATE s3STOCKLOCLEVEL SET SLOCATIONID = " & locID & " where sStockID=" & frmStock.recordID & " AND SYSID =" & locationID
                Try
                    dbcChangeLoc.ExecuteScalar()
                    frmStock.updatePrompt(False, "colours")
                    frmStock.updateMade()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error changing stock location.", "Error", True, True)
                End Try
            Else
                ' On cancel the four boxes are put back as they were before the lookup.
                txtColourBase.Text = sOrigBase
                txtColourRow.Text = sOrigRow
                txtColourRack.Text = sOrigRack
                txtColourBay.Text = sOrigBay
                If bPromptOnCancel = True Then frmStock.updatePrompt(False, "colours")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the DISCOUNT of the first matching s3CROSSCHARGE row for a division. The query is
    ''' parameterised, and a Nothing division is sent as an empty string. With Option Strict Off,
    ''' the object from ExecuteScalar is converted to String implicitly.
    ''' </summary>
    Function getDISC(ByVal dType As String) As String
        Dim DBC As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim sDisc As String = ""
        DBC.Connection = myDad.myOleConnection
        sSQL = "SELECT DISCOUNT from s3CROSSCHARGE where DIVISION=?"
        DBC.CommandText = sSQL
        DBC.Parameters.AddWithValue("?", If(dType, ""))
        sDisc = DBC.ExecuteScalar
        getDISC = sDisc
    End Function

    ''' <summary>
    ''' Writes the edited level boxes back to the database when bUpdateMade is set. bLoading is held
    ''' True for the whole call and is cleared at the end even when there is nothing to save.
    ''' </summary>
    Sub saveChanges(ByVal stockID As Integer)
        bLoading = True
        Dim sUpdate As String
        Dim LevelBeforeEdit As Integer = 0

        If bUpdateMade Then
            checkBoxes()
            LevelBeforeEdit = 0
            sUpdate = ""
            Dim discount As New OleDb.OleDbCommand()

            Dim undercharge As Integer

            undercharge = 0
            ' LevelBeforeEdit is still 0 here, so undercharge becomes the size of the typed level.
            ' For example, "12" gives 12 and "-5" gives 5.
            If s3GBCode.FixNullInt(Val(txtColourLevAtLoc.Text)) > LevelBeforeEdit Then
                undercharge = s3GBCode.FixNullInt(Val(txtColourLevAtLoc.Text)) - LevelBeforeEdit
            Else
                undercharge = LevelBeforeEdit - s3GBCode.FixNullInt(Val(txtColourLevAtLoc.Text))
            End If

            discount.Connection = myDad.myOleConnection
            discount.CommandText = "SELECT SNOATLOCATION FROM s3STOCKLOCLEVEL WHERE SYSID =" & locationID
            ' The stored quantity at the location is read only after undercharge has been
            ' computed.
            LevelBeforeEdit = s3GBCode.FixNullInt(discount.ExecuteScalar)

            checkBoxes()
            ' Both branches build the same two statements. The only difference is that this branch
            ' also clears bCurrChanged, which levelUpdated sets when the current level is edited.
            If bCurrChanged = True Then
                bCurrChanged = False
                ' Two UPDATE statements are joined with ";" and sent as one command. The first
                ' sets the quantity at the selected location; the second sets all stock-level
                ' fields for this stock item and colour. Each box value goes through FixNullInt
                ' before it is put into the SQL.
                sUpdate = "UPDATE s3STOCKLOCLEVEL SET SNOATLOCATION = " & s3GBCode.FixNullInt(txtColourLevAtLoc.Text) & " where sStockID=" & frmStock.recordID & _
                " AND SYSID =" & locationID & ";"
                sUpdate = sUpdate & "UPDATE s3STOCKLEVELS" & _
                " SET sMINLEVEL = " & s3GBCode.FixNullInt(txtColoursMinLevel.Text) & _
                 ", sMAXLEVEL = " & s3GBCode.FixNullInt(txtColoursMaxLevel.Text)
                sUpdate = sUpdate & ", sALLOCATED = " & s3GBCode.FixNullInt(txtColoursAlloc.Text) & ", "
                sUpdate = sUpdate & "sUNALLOCATED = " & s3GBCode.FixNullInt(txtColoursUnalloc.Text) & _
                ", sCURRENT = " & s3GBCode.FixNullInt(txtColoursCurrentLevel.Text)
                sUpdate = sUpdate & ", sONORDER = " & s3GBCode.FixNullInt(txtColoursOnOrder.Text) & _
                " where sStockID = " & frmStock.recordID & " And sCOLOURID = " & colID2
            Else
                sUpdate = "UPDATE s3STOCKLOCLEVEL SET SNOATLOCATION = " & s3GBCode.FixNullInt(txtColourLevAtLoc.Text) & " where sStockID=" & frmStock.recordID & _
                " AND SYSID =" & locationID & ";"
                sUpdate = sUpdate & "UPDATE s3STOCKLEVELS" & _
                " SET sMINLEVEL = " & s3GBCode.FixNullInt(txtColoursMinLevel.Text) & _
                 ", sMAXLEVEL = " & s3GBCode.FixNullInt(txtColoursMaxLevel.Text)
                sUpdate = sUpdate & ", sALLOCATED = " & s3GBCode.FixNullInt(txtColoursAlloc.Text) & ", "
                sUpdate = sUpdate & "sUNALLOCATED = " & s3GBCode.FixNullInt(txtColoursUnalloc.Text) & _
                ", sCURRENT = " & s3GBCode.FixNullInt(txtColoursCurrentLevel.Text)
                sUpdate = sUpdate & ", sONORDER = " & s3GBCode.FixNullInt(txtColoursOnOrder.Text) & _
                " where sStockID = " & frmStock.recordID & " And sCOLOURID = " & colID2
            End If

            Try
                ' If the batch fails, an error message is shown and the refresh calls below are
                ' skipped.
                discount.CommandText = sUpdate
                discount.ExecuteScalar()
                frmStock.updateMade()
                ' Reloads the levels for colID2 and then redraws the colour view, so the boxes
                ' show what was actually stored.
                Call GetColourLevels(colID2)
                ColourChanged()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "Error saving stock colour changes", "Update Error", True, True)
            End Try
        End If
        bLoading = False
    End Sub

    Private Sub control_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtColoursAlloc.EditValueChanged, _
        txtColoursCurrentLevel.EditValueChanged, _
        txtColoursMaxLevel.EditValueChanged, _
        txtColoursMinLevel.EditValueChanged, _
        txtColourLevAtLoc.EditValueChanged, _
        txtColoursOnOrder.EditValueChanged, _
        txtColoursUnalloc.EditValueChanged
    End Sub

    Private Sub txtColourLevAtLoc_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles txtColourLevAtLoc.EditValueChanging

    End Sub

    Private Sub control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txtColoursAlloc.KeyDown, _
        txtColoursCurrentLevel.KeyDown, _
        txtColoursMaxLevel.KeyDown, _
        txtColoursMinLevel.KeyDown, _
        txtColourLevAtLoc.KeyDown, _
        txtColoursOnOrder.KeyDown, _
        txtColoursUnalloc.KeyDown

        ' 13 is the value of Keys.Return, so both tests match the Enter key.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Return Then
            Dim updatedLevel As String = ""

            ' Non-numeric input is rejected, and the box is refilled with its stored database
            ' value instead of keeping the typed text.
            If Not s3GBCode.IsNumber(sender.text) Then
                s3GBCode.cMsgBoxOK("OK", "Please ensure that you enter a valid number into this box.", "Invalid data type", True, True)
                ' Maps the box name to its s3STOCKLEVELS column. txtColourLevAtLoc maps to an
                ' empty name because its query is replaced below with a parameterised read of
                ' s3STOCKLOCLEVEL.
                Select Case sender.name
                    Case "txtColoursMaxLevel"
                        updatedLevel = "sMAXLEVEL"
                    Case "txtColourLevAtLoc"
                        updatedLevel = ""
                    Case "txtColoursMinLevel"
                        updatedLevel = "sMINLEVEL"
                    Case "txtColoursCurrentLevel"
                        updatedLevel = "sCURRENT"
                    Case "txtColoursAlloc"
                        updatedLevel = "sALLOCATED"
                    Case "txtColoursUnalloc"
                        updatedLevel = "sUNALLOCATED"
                    Case "txtColoursOnOrder"
                        updatedLevel = "sONORDER"
                End Select
                Dim tempSql As String = "SELECT " & updatedLevel & " FROM s3STOCKLEVELS where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & colID2
                If sender.name = "txtColourLevAtLoc" Then tempSql = "SELECT SNOATLOCATION FROM s3STOCKLOCLEVEL WHERE SYSID = ?"
                Dim locComDat As OleDb.OleDbCommand = New OleDb.OleDbCommand(tempSql, myDad.myOleConnection)
                If sender.name = "txtColourLevAtLoc" Then locComDat.Parameters.AddWithValue("@SYSID", locationID)
                ' FixNullInt turns the stored value into an integer for the box; a missing value
                ' is handled by FixNullInt.
                sender.text = s3GBCode.FixNullInt(locComDat.ExecuteScalar)
            Else
                ' A previously pending edit is saved before the new one is applied, so at most one
                ' unsaved edit is held at a time.
                If bUpdate Then saveChanges(currStockID)
                ' The current position in txtColourLocation is kept, converted implicitly under
                ' Option Strict Off. The loop below steps btnColourNextLoc until the box is back
                ' at or beyond that position. No click happens if it is already there.
                Dim uptoLevel As Integer = txtColourLocation.Text
                levelUpdated(sender.name)
                ' Marks an edit as pending. The next Enter press writes it through saveChanges at
                ' the start of this branch.
                bUpdate = True
                frmStock.updatePrompt(bUpdate, "colours")
                Do Until txtColourLocation.Text >= uptoLevel
                    btnColourNextLoc.PerformClick()
                Loop
            End If

        End If
    End Sub
    Private Sub control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtColoursAlloc.KeyPress, _
        txtColoursCurrentLevel.KeyPress, _
        txtColoursMaxLevel.KeyPress, _
        txtColoursMinLevel.KeyPress, _
        txtColourLevAtLoc.KeyPress, _
        txtColoursOnOrder.KeyPress, _
        txtColoursUnalloc.KeyPress
    End Sub
    Private Sub control_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txtColoursAlloc.KeyUp, _
        txtColoursCurrentLevel.KeyUp, _
        txtColoursMaxLevel.KeyUp, _
        txtColoursMinLevel.KeyUp, _
        txtColourLevAtLoc.KeyUp, _
        txtColoursOnOrder.KeyUp, _
        txtColoursUnalloc.KeyUp
    End Sub

    ''' <summary>
    ''' Keeps the two linked quantities consistent after an edit: a change to the current level is
    ''' carried into the level at location, and the reverse. Both are worked out from the values
    ''' stored in the database.
    ''' </summary>
    Sub levelUpdated(ByVal level As String)
        Dim CurrentLevel As Integer = 0

        Dim statusChange As New OleDb.OleDbCommand
        Dim levatloc As Integer = 0
        statusChange.Connection = myDad.myOleConnection
        ' With a location selected and no edit pending, the level at location moves by the same
        ' amount the current level moved from its stored value. For example, stored sCURRENT 10,
        ' typed 14 and location box 3 gives a location box of 7. A typed current level of 0 forces
        ' the location box to 0.
        If level = "txtColoursCurrentLevel" And locationID > 0 Then
            If Not bUpdate Then
                bCurrChanged = True
                currVal = txtColoursCurrentLevel.Text
                Dim sSQL As String = ""
                statusChange.CommandText = "SELECT SNOATLOCATION FROM s3STOCKLOCLEVEL WHERE SYSID =" & locationID
                levatloc = s3GBCode.FixNullInt(statusChange.ExecuteScalar)
                statusChange.CommandText = "SELECT sCURRENT FROM s3STOCKLEVELS WHERE sSTOCKID = " & currStockID & " AND SCOLOURID = " & colID2
                CurrentLevel = s3GBCode.FixNullInt(statusChange.ExecuteScalar)
                If CInt(Val(txtColoursCurrentLevel.Text)) = 0 Then
                    txtColourLevAtLoc.Text = 0
                Else
                    txtColourLevAtLoc.Text = Val(txtColourLevAtLoc.Text) + (CInt(Val(txtColoursCurrentLevel.Text)) - CurrentLevel)
                End If
            Else
                ' With an edit already pending, the typed current level is replaced by currVal,
                ' the value recorded when the current level was last accepted.
                txtColoursCurrentLevel.Text = currVal
            End If
        ElseIf level = "txtColoursCurrentLevel" And locationID = 0 Then
            bCurrChanged = True
            currVal = txtColoursCurrentLevel.Text
        ElseIf level = "txtColourLevAtLoc" And locationID > 0 Then
            statusChange.CommandText = "SELECT SNOATLOCATION FROM s3STOCKLOCLEVEL WHERE SYSID =" & locationID
            levatloc = s3GBCode.FixNullInt(statusChange.ExecuteScalar)
            statusChange.CommandText = "SELECT sCURRENT FROM s3STOCKLEVELS WHERE sSTOCKID = " & currStockID & " AND SCOLOURID = " & colID2
            CurrentLevel = s3GBCode.FixNullInt(statusChange.ExecuteScalar)
            Dim updateDif As Integer = 0
            If levatloc > Val(txtColourLevAtLoc.Text) Then
                updateDif = levatloc - Val(txtColourLevAtLoc.Text)
                updateDif = CurrentLevel - updateDif
            Else
                updateDif = CurrentLevel + (Val(txtColourLevAtLoc.Text) - levatloc)
            End If
            txtColoursCurrentLevel.Text = updateDif
        End If
    End Sub

    Private Sub grdViewColours_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdViewColours.FocusedRowChanged
        Call ColourChanged()
    End Sub

    ''' <summary>
    ''' Shows or hides the valuation grid in the lower split panel.
    ''' </summary>
    Private Sub chViewVals_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chViewVals.CheckedChanged
        If chViewVals.Checked = True Then
            grdVals.Visible = True
            grdVals.DataSource = frmStock.getValsGrid(currStockID)
            ' Sorts by the "Current (£)" column in descending order and focuses the first row, so
            ' the highest current value is at the top.
            grdViewVals.Columns("Current (£)").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
            grdViewVals.FocusedRowHandle = 0

            ' Gives the top panel three quarters of the splitter's height. For example, a height
            ' of 400 puts the splitter at 300.
            spCColoursMain.SplitterPosition = (spCColoursMain.DisplayRectangle.Height * 0.75)
            spCColoursMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both

        Else

            grdVals.Visible = False

            spCColoursMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        End If

    End Sub

    ''' <summary>
    ''' Copies every colour of the default stock item, named by DRAW_POWER_DEF_CODE in s3ZCONST,
    ''' onto the stock item MainCode, and creates levels for each copy. The function returns 1 on
    ''' every path that ends normally.
    ''' </summary>
    Function ADDCOLOURS(ByVal MainCode As Long) As Long
        Dim ColourSourceID As Long
        Dim ChartSQL As String

        Dim DBCol As New OleDb.OleDbCommand

        Dim rsDefCol As New ADODB.Recordset

        Dim DrawPowerDefCode As String
        Dim SQLstring As String

        SQLstring = "SELECT sVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_CODE'"
        DBCol.Connection = myDad.myOleConnection
        DBCol.CommandText = SQLstring
        DrawPowerDefCode = ""

        Try
            ' A failed read only shows a message; the code carries on. A missing or Nothing code
            ' is sent as an empty string by the If operator below.
            DrawPowerDefCode = DBCol.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error importing the colour information", "Error", False, False)
        End Try

        SQLstring = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE=?"
        DBCol.CommandText = SQLstring
        ' The parameter is cleared after this query so that the INSERT commands later run on the
        ' same DBCol carry no leftover parameter.
        DBCol.Parameters.AddWithValue("?", If(DrawPowerDefCode, ""))

        Try
            ' If this lookup fails or finds no row, ColourSourceID keeps its default of 0 and the
            ' colour query below runs for stock ID 0.
            ColourSourceID = DBCol.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error importing the colour information", "Error", False, False)
        End Try
        DBCol.Parameters.Clear()

        SQLstring = "SELECT * FROM s3STOCKCOLOURS WHERE sSTOCKID=" & ColourSourceID.ToString
        ' Cursor type 1 is adOpenKeyset. The recordset uses the ADODB connection, while the
        ' inserts use the OleDb connection.
        rsDefCol.Open(SQLstring, myDad.myConnection, 1, ADODB.LockTypeEnum.adLockUnspecified)

        Try

            If Not rsDefCol.EOF Then
                rsDefCol.MoveFirst()
                Do Until rsDefCol.EOF
                    ' Each copied colour row gets a new SYSID from GetNewSeed; only the sCOLOURID
                    ' is taken from the source row.
                    Dim NewCol As Long = s3GBCode.GetNewSeed(Me.myDad)
                    Dim NewColId As String = NewCol.ToString
                    ChartSQL = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID) VALUES (" & NewColId & "," & MainCode.ToString & "," & rsDefCol.Fields("sCOLOURID").Value.ToString & ")"
                    DBCol.Connection = myDad.myOleConnection
                    DBCol.CommandText = ChartSQL

                    Try
                        DBCol.ExecuteScalar()
                        ' Levels are added only when the insert succeeded. A failed insert is
                        ' skipped silently and the loop moves on to the next source row.
                        frmStock.frmLevels.AddLevels(MainCode, CLng(NewColId))
                    Catch ex As Exception
                        'error no need to add blank row
                    End Try
                    rsDefCol.MoveNext()
                Loop

            Else
                s3GBCode.cMsgBoxOK("OK", "There is no default item in the database so no colours can be added.", "No Colours Found", True, True)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' The recordset is closed once the loop and its error handling have finished.
        rsDefCol.Close()
        ADDCOLOURS = 1
    End Function

    ''' <summary>
    ''' Returns the first value of one field from a filtered table, using TOP 1, or -1 when the
    ''' query throws. The declared return type is the VariantType enumeration, so the scalar is
    ''' converted to it implicitly under Option Strict Off.
    ''' </summary>
    Private Function ReturnOne(ByVal sTable As String, ByVal sFIELD As String, ByVal sWhere As String) As VariantType
        Dim DBCC As New OleDb.OleDbCommand

        DBCC.Connection = myDad.myOleConnection
        DBCC.CommandText = "SELECT TOP 1 " & sFIELD & " FROM " & sTable & " WHERE " & sWhere
        Try
            ReturnOne = DBCC.ExecuteScalar
        Catch ex As Exception
            ReturnOne = -1
        End Try
        DBCC.Dispose()
    End Function
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The help key is the sender's Text, read late-bound. If reading it throws, or the text is
        ' empty, "Help" is used instead.
        Dim HelpStr As String
        Try
            HelpStr = sender.text
        Catch ex As Exception
            HelpStr = "Help"
        End Try
        If HelpStr = "" Then HelpStr = "Help"
        'Help text is shown on MouseHover of object
        'text.
        s3GBCode.ShowHelp(Me.Name, CStr(sender.Name), myDad, HelpStr, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, recursing into any control that has children, and
    ''' attaches DoHelp to MouseHover on every control it reaches.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cCont As Control
        For Each cCont In ParentCont.Controls
            If cCont.Controls.Count > 0 Then ItterateControls(cCont)
            Try
                AddHandler cCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hover help is wired once, for the whole form, when it loads.
        Call ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Sets the "Check" column of each row in the colours view to match the check-all state.
    ''' </summary>
    Private Sub chCheckAll_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles chCheckAll.CheckedChanged
        Dim i As Integer
        For i = 0 To grdViewColours.RowCount - 1
            Dim oDT As DataRow = grdViewColours.GetDataRow(i)
            oDT.Item("Check") = chCheckAll.Checked()
        Next
    End Sub

End Class
