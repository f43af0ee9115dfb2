' Handles inline editing of the stock record's quantity labels and maintains per-colour and
' per-range stock levels in the s3 stock tables. In edit mode, a click on a label lays EditBox
' over it and keeps the label and its old text in form fields; Enter hands off to ChooseDataToSave
' only when the text has changed. CheckAndUpdate writes one range-level quantity and logs an
' adjustment transaction. The two Update*CurrentLevel routines re-total location counts into those
' levels. The colour handlers add or remove linked colour rows and then reload through
' UpdateColours, while GetColourLevels fills the colour panel. DefaultLocations rebuilds every
' location row of a stock from its current levels. Everything shares iStockSYSCODE and the two
' connections held by myDad.
Imports ADODB
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the s3STOCKRANGELEVELS row for the range and stock and keeps an old and a new copy of
    ''' the four quantities. Only the quantity named by myField takes myData; the other three are
    ''' copied, so their differences are zero. For example, a current of 10 edited to 7 gives lPDiff
    ''' = -3, and that change is logged. myField must match a Case string exactly; any other value
    ''' leaves every quantity at zero, so nothing is logged. myData must convert with CLng, and the
    ''' IDs are concatenated into the WHERE clause as numeric text.
    ''' </summary>
    Private Sub CheckAndUpdate(ByVal myField As String, ByVal myRangeID As String, ByVal myStockID As String, ByVal myData As String)
        Dim lAlloc As Long
        Dim lnAlloc As Long    'USES THESE TO DETERMINE THE COMPARATIVE DIFFERENCE AS THE USER MAY HAVE CLICKED DOWN INSTEAD OF UP BY USING LOWER DATA AMOUNT THAT ALREADY EXISTS
        Dim lCurr As Long
        Dim lnCurr As Long
        Dim iTransType As Integer
        Dim lOnOrder As Long
        Dim lnOnOrder As Long
        Dim lunAlloc As Long
        Dim lnunAlloc As Long
        Dim lPDiff As Integer
        Dim sSQL As String = ""
        Dim pRs As New Recordset
        Dim myCMD As OleDb.OleDbCommand
        Dim lNewLevelID As Long
        Dim ow As Long
        myCMD = New OleDb.OleDbCommand

        myCMD.Connection = myDad.myOleConnection
        ' The adjustment transaction type is found by its description, and ExecuteScalar keeps
        ' only the first row's value.
        myCMD.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'ADJUSTMENT'"
        iTransType = CInt(myCMD.ExecuteScalar())
        sSQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sRANGEID=" & myRangeID & " AND sSTOCKID=" & myStockID
        pRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        ' A keyset cursor reports a real RecordCount, so zero here means no level row exists yet
        ' for this range and stock.
        If pRs.RecordCount > 0 Then
            pRs.MoveFirst()
            Select Case myField
                Case "sCURRENT"
                    lCurr = FixNullInt(pRs.Fields("SCURRENT").Value)
                    lnCurr = CLng(myData)
                    lAlloc = FixNullInt(pRs.Fields("SALLOCATED").Value)
                    lnAlloc = lAlloc
                    lOnOrder = FixNullInt(pRs.Fields("SONORDER").Value)
                    lnOnOrder = lOnOrder
                    ' New minus old, so lowering a value gives a negative difference. CInt throws
                    ' if the difference falls outside the Integer range.
                    lPDiff = CInt(lnCurr - lCurr)
                    lunAlloc = FixNullInt(pRs.Fields("sUNALLOCATED").Value)
                    lnunAlloc = lunAlloc
                Case "sALLOCATED"
                    lCurr = FixNullInt(pRs.Fields("SCURRENT").Value)
                    lnCurr = lCurr
                    lAlloc = FixNullInt(pRs.Fields("SALLOCATED").Value)
                    lnAlloc = CLng(myData)
                    lOnOrder = FixNullInt(pRs.Fields("SONORDER").Value)
                    lnOnOrder = lOnOrder
                    lPDiff = CInt(lnAlloc - lAlloc)
                    lunAlloc = FixNullInt(pRs.Fields("sUNALLOCATED").Value)
                    lnunAlloc = lunAlloc
                Case "sONORDER"
                    lCurr = FixNullInt(pRs.Fields("SCURRENT").Value)
                    lnCurr = lCurr
                    lAlloc = FixNullInt(pRs.Fields("SALLOCATED").Value)
                    lnAlloc = lAlloc
                    lOnOrder = FixNullInt(pRs.Fields("SONORDER").Value)
                    lnOnOrder = CLng(myData)
                    lPDiff = CInt(lnOnOrder - lOnOrder)
                    lunAlloc = FixNullInt(pRs.Fields("sUNALLOCATED").Value)
                    lnunAlloc = lunAlloc
                Case "sUNALLOCATED"
                    lCurr = FixNullInt(pRs.Fields("SCURRENT").Value)
                    lnCurr = lCurr
                    lAlloc = FixNullInt(pRs.Fields("SALLOCATED").Value)
                    lnAlloc = lAlloc
                    lOnOrder = FixNullInt(pRs.Fields("SONORDER").Value)
                    lnOnOrder = lOnOrder
                    lunAlloc = FixNullInt(pRs.Fields("sUNALLOCATED").Value)
                    lnunAlloc = CLng(myData)
                    lPDiff = CInt(lnunAlloc - lunAlloc)
            End Select
            ' The field is written before the comparison, so the row is updated even when the
            ' value is unchanged.
            UpdateData("s3STOCKRANGELEVELS", myField, "sRANGEID=" & myRangeID & " AND sSTOCKID=" & myStockID, myData)
            ' The branch is empty on purpose: a value re-entered unchanged, such as 5 to 5, writes
            ' no transaction.
            If lCurr - lnCurr = 0 And lAlloc - lnAlloc = 0 And lOnOrder - lnOnOrder = 0 And lunAlloc - lnunAlloc = 0 Then

            Else
                logTransaction(CInt(myStockID), CInt(myRangeID), iTransType, myDad, myDad.UserName, CInt(lCurr), CInt(lnCurr), CInt(lAlloc), CInt(lnAlloc), CInt(lOnOrder), CInt(lnOnOrder), CInt(lunAlloc), CInt(lnunAlloc), lPDiff, "")

            End If

        Else
            ' With no existing row, a zeroed row is created under a new seed ID and the field is
            ' then set. This path logs no transaction.
            lNewLevelID = GetNewSeed(myDad)
            ow = CLng(lNewLevelID.ToString())
            InsertData("s3STOCKRANGELEVELS", "SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER,sUNALLOCATED", ow.ToString() & "," & myStockID & "," & myRangeID & "," & "0,0,0,0,0,0")
            UpdateData("s3STOCKRANGELEVELS", myField, "sRANGEID=" & myRangeID & " AND sSTOCKID=" & myStockID, myData)
        End If
        pRs.Close()
    End Sub
    Private Sub EditBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EditBox.KeyDown
        ' Escape only hides the box, so nothing is saved and the label keeps its old text.
        If e.KeyCode = Keys.Escape Then
            EditBox.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' In edit mode a click on a field label lays EditBox over it. The Tag names the label for
    ''' ChooseDataToSave, which Enter calls when the text differs from the label's.
    ''' </summary>
    Private Sub lEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        lCommCost.Click, lLeadT.Click, lLocLev.Click, lLocN.Click, lLocTot.Click, lLongDesc.Click, lLpInR.Click, lMinOrdQty.Click, lPackSize.Click, lProductCode.Click, lReqQty.Click, _
        lRetCost.Click, lShortDesc.Click, lSuppCode.Click, lSuppDesc.Click, lWeight.Click, lXd.Click, lcAllo.Click, lcCurr.Click, lcMax.Click, lcMin.Click, lcOnOrd.Click, _
        lcUnAlloc.Click, lgx1.Click, lgx2.Click, lgx3.Click, lgx4.Click, lgy1.Click, lgy2.Click, lgy3.Click, lgy4.Click, lgz1.Click, lgz2.Click, _
        lgz3.Click, lgz4.Click, lrAlloc.Click, lrCur.Click, lrLocLev.Click, lrMax.Click, lrMin.Click, lrOnOrd.Click, lrUnAlloc.Click, lyd.Click, lzd.Click
        ' SaveChanges acts as the edit-mode switch; while it is False, clicks on the labels do
        ' nothing.
        If SaveChanges = True Then
            ' Every handled sender is a label, and lUpdateLabel and myOldEditVal stay set for the
            ' save that follows.
            lUpdateLabel = sender
            myOldEditVal = lUpdateLabel.Text
            EditBox.Tag = lUpdateLabel.Name
            EditBox.Text = myOldEditVal
            ' The label's location is turned into screen coordinates through its own parent, then
            ' into EditBox's parent coordinates. This lets the box cover the label even when the
            ' two sit in different containers.
            EditBox.Bounds = New Rectangle(EditBox.Parent.PointToClient(lUpdateLabel.Parent.PointToScreen(lUpdateLabel.Location)), lUpdateLabel.Size)
            EditBox.Visible = True
            EditBox.BringToFront()
            EditBox.Focus()
            EditBox.SelectAll()
        End If
    End Sub
    Private Sub EditBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditBox.TextChanged
        ' The flag is recomputed on every keystroke against the original text, so typing and then
        ' reverting clears it again.
        bEditValChanged = EditBox.Text <> myOldEditVal
    End Sub
    Private Sub EditBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EditBox.KeyPress
        ' Enter ends the edit; the box is multiline only to take the label's height.
        If e.KeyChar = ChrW(13) Then
            ' Marking the key handled keeps the carriage return out of the text, so the saved
            ' value gains no line break.
            e.Handled = True
            ' Unchanged text just closes the box without any database call.
            If bEditValChanged Then ChooseDataToSave() Else EditBox.Visible = False
        End If
    End Sub
    Private Sub EditBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditBox.LostFocus
        ' Leaving the box drops the edit, as Escape, a resize or another record does.
        EditBox.Visible = False
    End Sub
    ''' <summary>
    ''' Totals sNOATLOCATION over all location rows for this stock and the selected colour, then
    ''' writes the total straight into s3STOCKLEVELS.sCURRENT without logging a transaction. An
    ''' aggregate without GROUP BY returns one row, so the count test passes whenever the query
    ''' runs. With no colour selected, SelectedItems(0) throws and the catch shows the error
    ''' message.
    ''' </summary>
    Private Sub UpdateColourCurrentLevel()
        Dim sSQL As String = ""
        Dim pRs As Recordset
        pRs = New Recordset
        Dim lNewLevel As Integer = 0
        Try
            sSQL = "SELECT SUM(sNOATLOCATION) AS CURRLEVEL FROM s3STOCKLOCLEVEL WHERE (sSTOCKID =" & iStockSYSCODE.ToString & ") AND (sCOLOURID = " & lvColours.SelectedItems(0).SubItems(1).Text & ")"
            pRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If pRs.RecordCount > 0 Then
                lNewLevel = CInt(FixNullInt(pRs.Fields("CURRLEVEL").Value))
                UpdateData("s3STOCKLEVELS", "sCURRENT", "sSTOCKID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.SelectedItems(0).SubItems(1).Text, CStr(lNewLevel))
                lcCurr.Text = CStr(lNewLevel)
                ' If lcAllo holds "na", CDbl throws here after the database is already updated,
                ' and the catch reports it as a recalculation error.
                lcAvail.Text = CStr(lNewLevel - CDbl(lcAllo.Text))
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Re-Calculating the New Current Stock Level.", "Error", False, False)
        Finally
            If pRs.State <> ObjectStateEnum.adStateClosed Then pRs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Like the colour version, but the total goes through CheckAndUpdate, so a change is logged as
    ''' an adjustment. Sub-item 2 of the selected range row both filters sCOLOURID and is passed as
    ''' the range ID. A negative total is not written and the labels are left as they were.
    ''' </summary>
    Private Sub UpdateRangeCurrentLevel()
        Dim sSQL As String = ""
        Dim pRs As Recordset
        pRs = New Recordset
        Dim lNewLevel As Integer = 0
        Try
            sSQL = "SELECT SUM(sNOATLOCATION) AS CURRLEVEL FROM s3STOCKLOCLEVEL WHERE (sSTOCKID =" & iStockSYSCODE.ToString & ") AND (sCOLOURID = " & lvRangeLevels.SelectedItems(0).SubItems(2).Text & ")"
            pRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If pRs.RecordCount > 0 Then
                lNewLevel = CInt(FixNullInt(pRs.Fields("CURRLEVEL").Value))
                If lNewLevel >= 0 Then
                    CheckAndUpdate("sCURRENT", lvRangeLevels.SelectedItems(0).SubItems(2).Text, iStockSYSCODE.ToString, CStr(lNewLevel))

                    lrCur.Text = CStr(lNewLevel)
                    lrAvail.Text = CStr(lNewLevel - CDbl(lrAlloc.Text))

                End If

            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Re-Calculating the New Current Stock Level.", "Error", False, False)
        Finally
            If pRs.State <> ObjectStateEnum.adStateClosed Then pRs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs a single-value query built from the three fragments and converts the result to
    ''' VariantType. Any exception, in the query or the conversion, yields -1. The caller below
    ''' turns the result into text with CStr.
    ''' </summary>
    Private Function ReturnOne(ByVal sTable As String, ByVal sFIELD As String, ByVal sWhere As String) As VariantType
        Dim myCmn As OleDb.OleDbCommand
        myCmn = New OleDb.OleDbCommand
        myCmn.Connection = myDad.myOleConnection
        myCmn.CommandText = "SELECT TOP 1 " & sFIELD & " FROM " & sTable & _
                                      " WHERE " & sWhere
        Try
            ReturnOne = CType(myCmn.ExecuteScalar, VariantType)
        Catch ex As Exception
            ReturnOne = CType(-1, VariantType)
        End Try
        myCmn.Dispose()
    End Function
    ''' <summary>
    ''' Reports whether the stock already links this colour ID in s3STOCKCOLOURS. A failed query
    ''' counts as zero, so the colour is treated as not linked.
    ''' </summary>
    Private Function CheckCol(ByVal Stockid As String, ByVal ColID As String) As Boolean
        Dim myCmn As OleDb.OleDbCommand
        Dim lCount As Integer
        CheckCol = False
        lCount = 0
        myCmn = New OleDb.OleDbCommand
        myCmn.Connection = myDad.myOleConnection
        myCmn.CommandText = "SELECT count(SYSID) from s3STOCKCOLOURS where sCOLOURID=" & ColID & " AND sSTOCKID=" & Stockid
        Try
            lCount = CInt(myCmn.ExecuteScalar)
        Catch ex As Exception
            lCount = 0
        End Try
        myCmn.Dispose()
        If lCount > 0 Then
            CheckCol = True
        End If
    End Function
    ''' <summary>
    ''' Shows a picker of available colours whose zero-width SysID column carries the s3COLOURS ID
    ''' in sub-item 1. Each ticked colour that is not yet linked gets an s3STOCKCOLOURS row and an
    ''' s3STOCKLEVELS row. The level row's sCOLOURID is the new link row's SYSID (nStr), which is
    ''' the value the colour list later uses for lookups and deletes. New levels start with a
    ''' maximum of 250, all other quantities at 0, and the first location with SYSID above 1.
    ''' </summary>
    Private Sub btAddColourSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddColourSelection.Click
        Dim i As Integer
        Dim lv As New ListView
        lv.Columns.Add("Description", 60, HorizontalAlignment.Left)
        lv.Columns.Add("SysID", 0, HorizontalAlignment.Center)
        lv.Columns.Add("Code", 30, HorizontalAlignment.Left)

        Dim myreturnlist As ListView = DbPicker("Tick Colour Selections or Click Ok to Exit", myDad.myConnection, lv, "SELECT cDESCRIPTION,SYSID,cCODE FROM s3COLOURS WHERE s3COLOURS.cAVAILABLE='True' ORDER BY cNAME ASC", False)
        lv.Dispose()
        Dim iNewLevelID As Long
        Dim nStr As String
        For i = 0 To myreturnlist.Items.Count - 1
            If myreturnlist.Items(i).Checked = True Then

                If CheckCol(iStockSYSCODE.ToString(), myreturnlist.Items(i).SubItems(1).Text) = False Then

                    iNewLevelID = GetNewSeed(myDad)
                    nStr = iNewLevelID.ToString()
                    Me.InsertData("s3STOCKCOLOURS", "SYSID,sCOLOURID,sSTOCKID", nStr & "," & myreturnlist.Items(i).SubItems(1).Text & "," & iStockSYSCODE.ToString)
                    Me.InsertData("s3STOCKLEVELS", "SYSID,sCOLOURID,sSTOCKID,sLOCATION,sMAXLEVEL,sMINLEVEL,sALLOCATED, sCURRENT,sONORDER,sUNALLOCATED", GetNewSeed(myDad).ToString & "," & nStr & "," & iStockSYSCODE.ToString & "," & CStr(ReturnOne("s3STOCKLOCATIONS", "SYSID", "SYSID>1")) & ",250,0,0,0,0,0")
                End If
            End If
        Next i
        ' Already-linked colours count as ticked too, so the list reloads even when nothing was
        ' inserted.
        If myreturnlist.CheckedItems.Count > 0 Then
            UpdateColours(iStockSYSCODE)
        End If
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim i As Integer
        ' Unticks every range in the list.
        For i = 0 To lvRanges.Items.Count - 1
            lvRanges.Items(i).Checked = False
        Next i
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim i As Integer
        ' Ticks every range in the list.
        For i = 0 To lvRanges.Items.Count - 1
            lvRanges.Items(i).Checked = True
        Next i
    End Sub
    Private Sub lvColours_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvColours.ItemCheck
        ' ItemCheck fires before the state changes, so e.NewValue decides whether the row is
        ' highlighted or given the list's own colour.
        If e.NewValue = CheckState.Checked Then
            lvColours.Items(e.Index).BackColor = myHighLightColor

        Else
            lvColours.Items(e.Index).BackColor = lvColours.BackColor
        End If
    End Sub
    Private Sub lvColours_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvColours.SelectedIndexChanged
        ' Losing the selection blanks the panel; any selection reloads it.
        If lvColours.SelectedItems.Count = 0 Then
            ClearColourLevelInfo()
            Exit Sub
        End If
        GetColourLevels()

    End Sub
    ''' <summary>
    ''' Fills the colour panel for the selected colour from two queries. The first reads the level
    ''' row: available is current minus allocated, and the barcode encodes the level row's SYSID.
    ''' Only sUNALLOCATED passes through FixNullInt; the other fields show null as empty text. The
    ''' second query takes the location rows ordered by SYSID and shows the first as location 1 of
    ''' RecordCount, together with its base, row, rack and bay. A missing level row shows "na" in
    ''' every level label.
    ''' </summary>
    Private Sub GetColourLevels()
        Dim sSQL As String
        Dim pRs As Recordset
        Dim lRs As Recordset
        pRs = New Recordset
        lRs = New Recordset
        lCODECOLOUR.Text = lProductCode.Text & " in " & lvColours.Items(lvColours.SelectedItems(0).Index).Text
        lcCost.Text = lvColours.SelectedItems(0).SubItems(2).Text
        'GO GET STOCK LEVELS
        sSQL = "SELECT * FROM s3STOCKLEVELS where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
        pRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If pRs.RecordCount > 0 Then
            pRs.MoveFirst()
            lcMin.Text = pRs.Fields("sMINLEVEL").Value.ToString
            lcMax.Text = pRs.Fields("sMAXLEVEL").Value.ToString
            lcAllo.Text = pRs.Fields("sALLOCATED").Value.ToString
            lcUnAlloc.Text = FixNullInt(pRs.Fields("sUNALLOCATED").Value).ToString
            lcCurr.Text = pRs.Fields("sCURRENT").Value.ToString
            lcOnOrd.Text = pRs.Fields("sONORDER").Value.ToString
            ' The subtraction works on the raw field values, so a null in either field ends the
            ' routine with an error.
            lcAvail.Text = (pRs.Fields("sCURRENT").Value - pRs.Fields("sALLOCATED").Value).ToString
            Barcode1.DataToEncode = pRs.Fields("SYSID").Value.ToString
        Else
            lcMin.Text = "na"
            lcMax.Text = "na"
            lcAllo.Text = "na"
            lcCurr.Text = "na"
            lcAvail.Text = "na"
            lcOnOrd.Text = "na"
            lcUnAlloc.Text = "na"
        End If
        pRs.Close()
        sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text & " ORDER BY SYSID ASC"
        pRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If pRs.RecordCount > 0 Then
            pRs.MoveFirst()
            lLocTot.Text = pRs.RecordCount.ToString
            lLocN.Text = "1"
            lLocLev.Text = pRs.Fields("sNOATLOCATION").Value.ToString
            lLocSYSID.Text = pRs.Fields("SYSID").Value.ToString
            sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & pRs.Fields("sLOCATIONID").Value.ToString
            lRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If lRs.RecordCount > 0 Then
                pRs.MoveFirst()
                lBase.Text = lRs.Fields("BASE").Value.ToString
                lRowv.Text = lRs.Fields("ROW").Value.ToString
                lRackv.Text = lRs.Fields("RACK").Value.ToString
                LBayv.Text = lRs.Fields("BAY").Value.ToString
            Else
                lLocTot.Text = "0"
                lLocN.Text = "0"
                lLocLev.Text = "na"
                lLocSYSID.Text = "na"
                lBase.Text = "na"
                lRowv.Text = "na"
                lRackv.Text = "na"
                LBayv.Text = "na"
            End If
            lRs.Close()
        Else
            lLocTot.Text = "0"
            lLocN.Text = "0"
            lLocLev.Text = "na"
            lLocSYSID.Text = "na"
            lBase.Text = "na"
            lRowv.Text = "na"
            lRackv.Text = "na"
            LBayv.Text = "na"
        End If
        pRs.Close()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only empties the on-screen list; the database rows are not touched.
        If cMsgBox("Yes", "No", "Are you sure?", "Clear List?", False, False) = 1 Then
            lvColours.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' For each ticked colour, deletes its link row and its level and location-level rows, then
    ''' reloads the list. Sub-item 1 is used both as the link row's SYSID and as sCOLOURID in the
    ''' level tables, which matches how colours are added. It proceeds only when cMsgBox returns 1.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveSelCol.Click
        'loop through colours as long as box is checked delete from colours and corresponding levels
        Dim i, u As Integer
        If cMsgBox("Yes", "No", "Are you sure?", "Remove ticked?", False, False) = 1 Then
            ' The upper bound is taken once, which holds because no items are removed inside the
            ' loop; the reload comes after.
            u = lvColours.Items.Count - 1
            For i = 0 To u
                If lvColours.Items(i).Checked = True Then
                    DELETEData("s3STOCKCOLOURS", "sSTOCKID=" & iStockSYSCODE.ToString & " AND SYSID=" & lvColours.Items(i).SubItems(1).Text)
                    DELETEData("s3STOCKLEVELS", "sSTOCKID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(i).SubItems(1).Text)
                    DELETEData("s3STOCKLOCLEVEL", "sSTOCKID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(i).SubItems(1).Text)
                End If
            Next
            UpdateColours(iStockSYSCODE)
        End If
    End Sub
    ''' <summary>
    ''' Returns the SYSID of the first s3STOCKLOCATIONS row the database yields, since there is no
    ''' ORDER BY. An empty table makes MoveFirst throw, which shows a message and returns -1.
    ''' </summary>
    Private Function GetDefaultLOC() As Long
        Dim sSQL As String = "SELECT TOP 1 * FROM s3STOCKLOCATIONS"
        Dim pRs As Recordset
        pRs = New Recordset
        Dim lR As Long = -1
        pRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        Try
            pRs.MoveFirst()
            lR = CLng(pRs.Fields("SYSID").Value)
        Catch ex As Exception
            MsgBox("Error in GETDEFAULTLOC" & ex.ToString)
        End Try
        pRs.Close()
        Return lR
    End Function

    ''' <summary>
    ''' Rebuilds the stock's location rows. Every existing s3STOCKLOCLEVEL row for the stock is
    ''' deleted first. Each s3STOCKLEVELS row then gets one new location row at the default location
    ''' holding its whole sCURRENT, so each level ends up with exactly one location. Setting nodo to
    ''' True skips the progress bar. Each statement that fails shows its message and the loop
    ''' carries on.
    ''' </summary>
    Private Sub DefaultLocations(ByVal myStock As Long, ByVal nodo As Boolean)

        Dim myCmn As OleDb.OleDbCommand
        myCmn = New OleDb.OleDbCommand
        myCmn.CommandText = "DELETE FROM s3STOCKLOCLEVEL where sSTOCKID=" & myStock.ToString
        myCmn.Connection = myDad.myOleConnection
        Try
            ' ExecuteScalar runs the DELETE even though it returns no value.
            myCmn.ExecuteScalar()
        Catch ex As Exception
            MsgBox("Error in delete from s3stockloclevel" & ex.ToString)
        End Try


        Dim levelsRs As New Recordset
        Dim sSQL As String
        Dim newID As String
        Dim myCmd As OleDb.OleDbCommand
        myCmd = New OleDb.OleDbCommand

        sSQL = "SELECT * FROM s3STOCKLEVELS WHERE sSTOCKID=" & myStock.ToString

        levelsRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        If Not levelsRs.EOF Then levelsRs.MoveFirst()


        If nodo = False Then
            ProgressBar1.Minimum = 0
            ' The keyset cursor gives a real RecordCount, so the bar maximum equals the number of
            ' level rows processed.
            ProgressBar1.Maximum = levelsRs.RecordCount
            ProgressBar1.Value = 0

        End If
        Do While (Not levelsRs.EOF)

            newID = GetNewSeed(myDad).ToString
            ' sLOCATION is set to the new s3STOCKLOCLEVEL SYSID generated for this row, which ties
            ' the level row to the location row inserted next.
            sSQL = "UPDATE s3STOCKLEVELS SET sLOCATION=" & newID & " WHERE  sSTOCKID=" & levelsRs.Fields("sSTOCKID").Value.ToString & " AND sCOLOURID=" & levelsRs.Fields("sCOLOURID").Value.ToString
            myCmd.Connection = myDad.myOleConnection
            myCmd.CommandText = sSQL
            Try
                myCmd.ExecuteScalar()
            Catch ex As Exception
                MsgBox("Error in update StockLEVELS" & ex.ToString)
            End Try

            ' GetDefaultLOC runs one query per level row and returns the same location each time,
            ' unless the table changes meanwhile.
            sSQL = "INSERT INTO s3STOCKLOCLEVEL (SYSID,sSTOCKID,sCOLOURID,sLOCATIONID,sNOATLOCATION) VALUES (" & newID & "," & levelsRs.Fields("sSTOCKID").Value.ToString & "," & levelsRs.Fields("sCOLOURID").Value.ToString & "," & GetDefaultLOC().ToString & "," & levelsRs.Fields("sCURRENT").Value.ToString & ")"
            myCmd.Connection = myDad.myOleConnection
            myCmd.CommandText = sSQL
            Try
                myCmd.ExecuteScalar()
            Catch ex As Exception
                MsgBox("Error in insert s3STOCKLOCLEVEL" & ex.ToString)
            End Try

            If nodo = False Then
                ProgressBar1.Value = ProgressBar1.Value + 1
            End If
            levelsRs.MoveNext()
        Loop
        levelsRs.Close()
        myCmd.Dispose()
        myCmn.Dispose()

    End Sub

    Private Sub btDefLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDefLoc.Click
        ' After confirmation, resets every location of the current stock with the progress bar
        ' shown.
        If cMsgBox("Yes", "No", "Reset all Locations to default (This is destructive)", "Are you sure?", False, False) = 1 Then


            DefaultLocations(iStockSYSCODE, False)

        End If
    End Sub

End Class
