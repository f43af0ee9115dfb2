' Maintains the stock levels behind the stock-record form. It lets a user edit label values in
' place, shows levels per colour and per range, rebuilds current levels from per-location
' quantities, adds and removes colours, and resets location rows. Reads come from ADODB recordsets
' on myDad.myConnection or OleDbCommands on myDad.myOleConnection and land in labels. Writes go
' through UpdateData, InsertData, DELETEData or raw SQL. iStockSYSCODE identifies the stock item
' throughout, and colour or range IDs come from subitems of the selected lvColours or
' lvRangeLevels rows. Editing relies on lEdit_Click setting myOldEditVal before
' EditBox_TextChanged compares against it.
Imports System.Data.OleDb
Imports ADODB

Imports IDAutomation.Windows.Forms.LinearBarCode

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form
#Region "Variables"
#End Region

    ' dim a color to hold current selected color size

    Private Sub CheckAndUpdate(ByVal myField As String, ByVal myRangeID As String, ByVal myStockID As String, ByVal myData As String)
        ' Sets one level column of the s3STOCKRANGELEVELS row for a range and stock pair. When the
        ' row exists, it records old and new values of all four levels, updates the column and
        ' logs an ADJUSTMENT transaction. When the row is missing, it inserts an all-zero row and
        ' then updates it, without logging.
        Dim sSQL As String = ""
        Dim RSadjust As New ADODB.Recordset
        Dim cmTRID As New OleDbCommand
        cmTRID.Connection = myDad.myOleConnection
        cmTRID.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'ADJUSTMENT'"

        ' Looks up the transaction type by its description. If no row matches, ExecuteScalar
        ' yields Nothing, which VB converts to 0.
        Dim myTrnID As Integer = cmTRID.ExecuteScalar
        'check of record exists, if so check the variable before updating.
        sSQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sRANGEID=" & myRangeID & " AND sSTOCKID=" & myStockID
        RSadjust.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        'variables for log file
        Dim ireCur As Long  'old current level
        Dim inCur As Long   'new current level
        Dim ireAll As Long  'old allocated level
        Dim inAll As Long   'new allocated level
        Dim ireONORD As Long 'old on order level
        Dim inONORD As Long   'new on order level
        Dim iReULl As Long ' old unallocated level
        Dim iNewUll As Long 'new unallocated level
        Dim iChg As Integer 'change in levels

        ' Only the column named by myField takes myData as its new value, and the other three copy
        ' old into new. iChg is new minus old for that column: with sCURRENT at 10 and myData
        ' "14", inCur is 14 and iChg is 4. Any other myField leaves all eight values and iChg at
        ' 0.
        If RSadjust.RecordCount > 0 Then
            RSadjust.MoveFirst()
            Select Case myField
                Case "sCURRENT"
                    ireCur = FixNullInt((RSadjust.Fields("SCURRENT").Value))
                    ' myData is a string converted implicitly to Long, so text that is not numeric
                    ' throws here, before anything is written.
                    inCur = myData
                    ireAll = FixNullInt(RSadjust.Fields("SALLOCATED").Value)
                    inAll = ireAll
                    ireONORD = FixNullInt(RSadjust.Fields("SONORDER").Value)
                    inONORD = ireONORD
                    iChg = inCur - ireCur
                    iReULl = FixNullInt(RSadjust.Fields("sUNALLOCATED").Value)
                    iNewUll = iReULl
                Case "sALLOCATED"
                    ireCur = FixNullInt(RSadjust.Fields("SCURRENT").Value)
                    inCur = ireCur
                    ireAll = FixNullInt(RSadjust.Fields("SALLOCATED").Value)
                    inAll = myData
                    ireONORD = FixNullInt(RSadjust.Fields("SONORDER").Value)
                    inONORD = ireONORD
                    iChg = inAll - ireAll
                    iReULl = FixNullInt(RSadjust.Fields("sUNALLOCATED").Value)
                    iNewUll = iReULl
                Case "sONORDER"
                    ireCur = FixNullInt(RSadjust.Fields("SCURRENT").Value)
                    inCur = ireCur
                    ireAll = FixNullInt(RSadjust.Fields("SALLOCATED").Value)
                    inAll = ireAll
                    ireONORD = FixNullInt(RSadjust.Fields("SONORDER").Value)
                    inONORD = myData
                    iChg = inONORD - ireONORD
                    iReULl = FixNullInt(RSadjust.Fields("sUNALLOCATED").Value)
                    iNewUll = iReULl
                Case "sUNALLOCATED"
                    ireCur = FixNullInt(RSadjust.Fields("SCURRENT").Value)
                    inCur = ireCur
                    ireAll = FixNullInt(RSadjust.Fields("SALLOCATED").Value)
                    inAll = ireAll
                    ireONORD = FixNullInt(RSadjust.Fields("SONORDER").Value)
                    inONORD = ireONORD
                    iReULl = FixNullInt(RSadjust.Fields("sUNALLOCATED").Value)
                    iNewUll = myData
                    iChg = iNewUll - iReULl
            End Select
            ' The update runs for any myField, including names not handled by the Select Case
            ' above.
            UpdateData("s3STOCKRANGELEVELS", myField, "sRANGEID=" & myRangeID & " AND sSTOCKID=" & myStockID, myData)
            ' Logging is skipped only when all eight values are zero. This happens, for example,
            ' when an all-zero row has a level set to 0, or when myField matched no case.
            If (ireCur = 0 And inCur = 0 And ireAll = 0 And inAll = 0 And ireONORD = 0 And inONORD = 0 And iReULl = 0 And iNewUll = 0) Then
                'nothing change..do nout
            Else
                ' Passes the old and new value of every level plus the single change, so the log
                ' shows the whole row before and after.
                logTransaction(myStockID, myRangeID, myTrnID, myDad, myDad.UserName, ireCur, inCur, ireAll, inAll, ireONORD, inONORD, iReULl, iNewUll, iChg, "")
            End If
        Else ' insert into record with this values and 0's for the rest 
            Dim myNewSEED As Long
            ' The new seed becomes the row's SYSID. All levels start at 0, and the following
            ' UpdateData then sets the one requested column.
            Dim ID As Long = GetNewSeed(myDad)
            myNewSEED = ID.ToString
            InsertData("s3STOCKRANGELEVELS", "SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER,sUNALLOCATED", myNewSEED & "," & myStockID & "," & myRangeID & ",0,0,0,0,0,0")
            UpdateData("s3STOCKRANGELEVELS", myField, "sRANGEID=" & myRangeID & " AND sSTOCKID=" & myStockID, myData)
        End If
        RSadjust.Close()
    End Sub
    ''' <summary>
    ''' Escape hides the box and discards the typed text; other keys fall through to normal
    ''' handling.
    ''' </summary>
    Private Sub EditBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EditBox.KeyDown
        If e.KeyCode = Keys.Escape Then
            EditBox.Visible = False
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' In edit mode a click on a field label lays EditBox over it. The Tag names the label for
    ''' ChooseDataToSave, which Enter calls when the text differs from the label's.
    ''' </summary>
    Private Sub lEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        lCommCost.Click, lLeadT.Click, lLocLev.Click, lLocN.Click, lLocTot.Click, lLongDesc.Click, lLpInR.Click, lMinOrdQty.Click, lPackSize.Click, lProductCode.Click, lReqQty.Click, _
        lRetCost.Click, lShortDesc.Click, lSuppCode.Click, lSuppDesc.Click, lWeight.Click, lXd.Click, lcAllo.Click, lcCurr.Click, lcMax.Click, lcMin.Click, lcOnOrd.Click, _
        lgx1.Click, lgx2.Click, lgx3.Click, lgx4.Click, lgy1.Click, lgy2.Click, lgy3.Click, lgy4.Click, lgz1.Click, lgz2.Click, lgz3.Click, _
        lgz4.Click, lrAlloc.Click, lrCur.Click, lrLocLev.Click, lrMax.Click, lrMin.Click, lrOnOrd.Click, lyd.Click, lzd.Click
        ' Editing is offered only while SaveChanges is True; otherwise clicks on the labels do
        ' nothing.
        If SaveChanges = True Then
            lUpdateLabel = sender
            myOldEditVal = lUpdateLabel.Text
            EditBox.Tag = lUpdateLabel.Name
            EditBox.Text = myOldEditVal
            ' Converts the label's location to screen coordinates through its own parent, then
            ' into EditBox's parent's client coordinates. This lets the box cover the label
            ' exactly even when the two sit in different containers.
            EditBox.Bounds = New Rectangle(EditBox.Parent.PointToClient(lUpdateLabel.Parent.PointToScreen(lUpdateLabel.Location)), lUpdateLabel.Size)
            EditBox.Visible = True
            EditBox.BringToFront()
            EditBox.Focus()
            EditBox.SelectAll()
        End If
    End Sub
    Private Sub EditBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditBox.TextChanged
        ' Recomputed on every change, so typing back to the original text clears the flag again.
        bEditValChanged = EditBox.Text <> myOldEditVal
    End Sub
    Private Sub EditBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EditBox.KeyPress
        ' Enter ends the edit; the box is multiline only to take the label's height.
        If e.KeyChar = ChrW(13) Then
            ' Marking the key handled keeps the carriage return out of the text.
            e.Handled = True
            ' Unchanged text just closes the box, so ChooseDataToSave runs only for real edits.
            If bEditValChanged Then ChooseDataToSave() Else EditBox.Visible = False
        End If
    End Sub
    Private Sub EditBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditBox.LostFocus
        ' Leaving the box drops the edit, as Escape, a resize or another record does.
        EditBox.Visible = False
    End Sub

    Private Sub UpdateColourCurrentLevel()
        ' Sums sNOATLOCATION over every location row of the stock item and the selected colour
        ' (lvColours subitem 1). It stores that sum as s3STOCKLEVELS.sCURRENT and refreshes the
        ' labels. With locations holding 5 and 7 and an allocation of 3, current becomes 12 and
        ' available becomes 9.
        Dim SQL As String = ""
        Dim RS As New ADODB.Recordset
        Dim NewLevel As Integer = 0
        Try
            SQL = "SELECT SUM(sNOATLOCATION) AS CURRLEVEL FROM s3STOCKLOCLEVEL WHERE (sSTOCKID =" & iStockSYSCODE.ToString & ") AND (sCOLOURID = " & lvColours.SelectedItems(0).SubItems(1).Text & ")"
            RS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RS.RecordCount > 0 Then
                ' The sum is assigned without FixNullInt, unlike UpdateRangeCurrentLevel. Any
                ' exception here, or from reading SelectedItems(0) with nothing selected, ends in
                ' the error message below.
                NewLevel = RS.Fields("CURRLEVEL").Value
                UpdateData("s3STOCKLEVELS", "sCURRENT", "sSTOCKID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.SelectedItems(0).SubItems(1).Text, NewLevel)
                lcCurr.Text = NewLevel
                ' Available is current minus the allocated label, so an "na" allocated label makes
                ' CDbl throw and the catch reports it.
                lcAvail.Text = (NewLevel - CDbl(lcAllo.Text))
            End If
            RS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Re-Calculating the New Current Stock Level.", "Error", False, False)
        End Try
    End Sub
    Private Sub UpdateRangeCurrentLevel()
        ' Same location sum as UpdateColourCurrentLevel, but it keys on subitem 2 of the selected
        ' lvRangeLevels row. It passes that same value to CheckAndUpdate as the range ID, so the
        ' result lands in s3STOCKRANGELEVELS and is logged there.
        Dim SQL As String = ""
        Dim RS As New ADODB.Recordset
        Dim NewLevel As Integer = 0
        Try
            SQL = "SELECT SUM(sNOATLOCATION) AS CURRLEVEL FROM s3STOCKLOCLEVEL WHERE (sSTOCKID =" & iStockSYSCODE.ToString & ") AND (sCOLOURID = " & lvRangeLevels.SelectedItems(0).SubItems(2).Text & ")"
            RS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RS.RecordCount > 0 Then
                NewLevel = FixNullInt(RS.Fields("CURRLEVEL").Value)
                ' Only a positive total is written; a zero total leaves the stored level and both
                ' labels unchanged.
                If NewLevel > 0 Then
                    CheckAndUpdate("sCURRENT", lvRangeLevels.SelectedItems(0).SubItems(2).Text, iStockSYSCODE.ToString, NewLevel)

                    lrCur.Text = NewLevel
                    lrAvail.Text = (NewLevel - CDbl(lrAlloc.Text))

                End If
            End If
            RS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Re-Calculating the New Current Stock Level.", "Error", False, False)
        End Try
    End Sub
    Private Function ReturnOne(ByVal sTable As String, ByVal sFIELD As String, ByVal sWhere As String) As VariantType
        ' Returns the first value of sFIELD matching sWhere, converted to the VariantType enum, so
        ' a numeric ID passes through as its number and callers recover it with CInt. Any query
        ' error returns -1.
        Dim varRetVal As VariantType
        Dim varMyCommand As New OleDbCommand
        varMyCommand.Connection = myDad.myOleConnection
        varMyCommand.CommandText = "SELECT TOP 1 " & sFIELD & " FROM " & sTable & " WHERE " & sWhere
        Try
            varRetVal = varMyCommand.ExecuteScalar
        Catch ex As Exception
            varRetVal = -1
        End Try
        varMyCommand.Dispose()
        Return varRetVal
    End Function
    '----------------
    'function to returnrecordcount sent down
    'Return True if there is a recode for the given colour and stock item
    '----------------
    Private Function CheckCol(ByVal Stockid As String, ByVal ColID As String) As Boolean
        ' Counts s3STOCKCOLOURS rows linking the colour to the stock item. A failed query counts
        ' as 0, so the colour is treated as not yet linked.
        CheckCol = False
        Dim nRecords As Integer = 0
        Dim varMyCommand As New OleDbCommand
        varMyCommand.Connection = myDad.myOleConnection
        varMyCommand.CommandText = "SELECT count(SYSID) from s3STOCKCOLOURS where sCOLOURID=" & ColID & " AND sSTOCKID=" & Stockid
        Try
            nRecords = varMyCommand.ExecuteScalar
        Catch ex As Exception
            nRecords = 0
        End Try
        varMyCommand.Dispose()
        If nRecords > 0 Then CheckCol = True
    End Function
    Private Sub btAddColourSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddColourSelection.Click
        ' The list view only supplies column layout to DbPicker. The SysID column has width 0, so
        ' it stays hidden but is still read back as subitem 1 of each returned item.
        Dim myListView As New ListView
        Dim strID As String
        myListView.Columns.Add("Description", 60, HorizontalAlignment.Left)
        myListView.Columns.Add("SysID", 0, HorizontalAlignment.Center)
        myListView.Columns.Add("Code", 30, HorizontalAlignment.Left)
        Dim UserLVW As ListView = DbPicker("Tick Colour Selections or Click Ok to Exit", myDad.myConnection, myListView, "SELECT cDESCRIPTION,SYSID,cCODE FROM s3COLOURS WHERE s3COLOURS.cAVAILABLE='True' ORDER BY cNAME ASC", False)
        myListView.Dispose()
        'search returned items and add any that are ticked to the colours & productcolours tables,then call updateCOLOURS
        Dim i As Integer
        ' Each ticked colour not already linked (checked with CheckCol) gets an s3STOCKCOLOURS row
        ' and a matching s3STOCKLEVELS row.
        For i = 0 To UserLVW.Items.Count - 1
            If (UserLVW.Items.Item(i).Checked = True) Then
                If (CheckCol(iStockSYSCODE.ToString, UserLVW.Items(i).SubItems(1).Text) = False) Then
                    'Update Stockcolours
                    Dim myNewSEED1 As Long
                    myNewSEED1 = GetNewSeed(myDad)
                    ' strID, the new s3STOCKCOLOURS SYSID, is also what the next insert writes
                    ' into sCOLOURID. The levels row gets its location from ReturnOne (the first
                    ' SYSID above 1), a max of 250, and zero for the other levels.
                    strID = myNewSEED1.ToString
                    InsertData("s3STOCKCOLOURS", "SYSID,sCOLOURID,sSTOCKID", strID & "," & UserLVW.Items(i).SubItems(1).Text & "," & iStockSYSCODE.ToString)
                    'Add a  0 ADDCOLOUR LOGIC/NEW STOCK level
                    InsertData("s3STOCKLEVELS", "SYSID,sCOLOURID,sSTOCKID,sLOCATION,sMAXLEVEL,sMINLEVEL,sALLOCATED, sCURRENT,sONORDER", GetNewSeed(myDad).ToString & "," & strID & "," & iStockSYSCODE.ToString & "," & CInt(ReturnOne("s3STOCKLOCATIONS", "SYSID", "SYSID>1")).ToString & ",250,0,0,0,0")
                End If
            End If
        Next
        ' UpdateColours runs whenever anything was ticked, even if every ticked colour was already
        ' linked and nothing was inserted.
        If UserLVW.CheckedItems.Count > 0 Then
            UpdateColours(iStockSYSCODE)  'general procedure to adjust stock once colours added
        End If


    End Sub

    ''' <summary>
    ''' Unticks every row in lvRanges.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim i As Integer
        For i = 0 To lvRanges.Items.Count - 1
            lvRanges.Items(i).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Ticks every row in lvRanges.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim i As Integer
        For i = 0 To lvRanges.Items.Count - 1
            lvRanges.Items(i).Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Uses e.NewValue because the item's Checked property still holds the old state while
    ''' ItemCheck is being raised.
    ''' </summary>
    Private Sub lvColours_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvColours.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvColours.Items(e.Index).BackColor = myHighLightColor
        Else
            lvColours.Items(e.Index).BackColor = lvColours.BackColor
        End If
    End Sub


    ''' <summary>
    ''' Loading and clearing follow the selection, so the level labels always describe the selected
    ''' colour or show nothing.
    ''' </summary>
    Private Sub lvColours_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvColours.SelectedIndexChanged
        If lvColours.SelectedItems.Count <> 0 Then
            GetColourLevels()
        Else
            ClearColourLevelInfo()
        End If
    End Sub
    ''' <summary>
    ''' Fills the colour panel from the first s3STOCKLEVELS row for the stock item and selected
    ''' colour. Available is current minus allocated, and that row's SYSID becomes the barcode data.
    ''' It then shows the first s3STOCKLOCLEVEL row and its s3STOCKLOCATIONS position, with "na" or
    ''' "0" wherever a row is missing.
    ''' </summary>
    Private Sub GetColourLevels()
        Dim RS As New ADODB.Recordset
        Dim RS1 As New ADODB.Recordset
        Dim SQL As String
        lCODECOLOUR.Text = lProductCode.Text & " in " & lvColours.Items(lvColours.SelectedItems(0).Index).Text
        lcCost.Text = lvColours.SelectedItems(0).SubItems(2).Text
        SQL = "SELECT * FROM s3STOCKLEVELS where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
        RS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If RS.RecordCount > 0 Then
            RS.MoveFirst()
            lcMin.Text = ((RS.Fields("sMINLEVEL").Value)).ToString
            lcMax.Text = ((RS.Fields("sMAXLEVEL").Value)).ToString
            lcAllo.Text = ((RS.Fields("sALLOCATED").Value)).ToString
            lcCurr.Text = ((RS.Fields("sCURRENT").Value)).ToString
            lcOnOrd.Text = ((RS.Fields("sONORDER").Value)).ToString
            lcAvail.Text = ((RS.Fields("sCURRENT").Value - RS.Fields("sALLOCATED").Value)).ToString
            Barcode1.DataToEncode = ((RS.Fields("SYSID").Value)).ToString
        Else
            lcMin.Text = "na"
            lcMax.Text = "na"
            lcAllo.Text = "na"
            lcCurr.Text = "na"
            lcAvail.Text = "na"
            lcOnOrd.Text = "na"
        End If
        RS.Close()
        SQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
        RS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If RS.RecordCount > 0 Then
            RS.MoveFirst()
            ' lLocTot holds the number of location rows, and lLocN "1" marks that the first of
            ' them is shown.
            lLocTot.Text = RS.RecordCount
            lLocN.Text = "1"
            lLocLev.Text = ((RS.Fields("sNOATLOCATION").Value)).ToString
            lLocSYSID.Text = ((RS.Fields("SYSID").Value)).ToString
            ' Resolves the location row's sLOCATIONID to its BASE, ROW, RACK and BAY values; only
            ' the first match is used.
            SQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & ((RS.Fields("sLOCATIONID").Value)).ToString
            RS1.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If RS1.RecordCount > 0 Then
                RS.MoveFirst()
                lBase.Text = ((RS1.Fields("BASE").Value)).ToString
                lRowv.Text = ((RS1.Fields("ROW").Value)).ToString
                lRackv.Text = ((RS1.Fields("RACK").Value)).ToString
                LBayv.Text = ((RS1.Fields("BAY").Value)).ToString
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
            RS1.Close()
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
        RS.Close()
    End Sub

    
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Proceeds only when cMsgBox returns 1. It clears the list view alone and leaves the
        ' database rows untouched.
        If cMsgBox("Yes", "No", "Are you sure?", "Clear List?", False, False) = 1 Then
            lvColours.Items.Clear()
        End If

    End Sub


 
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveSelCol.Click
        Dim i As Integer
        ' Once confirmed, the ticked rows are processed. Each row's subitem 1 is used both as the
        ' s3STOCKCOLOURS SYSID and as the s3STOCKLEVELS sCOLOURID in the deletes, and
        ' UpdateColours then rebuilds the list.
        If (cMsgBox("Yes", "No", "Are you sure?", "Remove ticked?", False, False) = 1) Then
            For i = 0 To lvColours.Items.Count - 1
                If lvColours.Items(i).Checked = True Then
                    'Delete from StockColours and stocklevels
                    DELETEData("s3STOCKCOLOURS", "sSTOCKID=" & iStockSYSCODE.ToString & " AND SYSID=" & lvColours.Items(i).SubItems(1).Text)
                    DELETEData("s3STOCKLEVELS", "sSTOCKID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(i).SubItems(1).Text)

                End If
            Next
            UpdateColours(iStockSYSCODE)
        End If
    End Sub

 
    ''' <summary>
    ''' Returns the SYSID of whichever s3STOCKLOCATIONS row the query yields first, since there is
    ''' no ORDER BY. On an empty table MoveFirst throws, the message is shown, and -1 is returned.
    ''' </summary>
    Private Function GetDefaultLOC() As Long
        Dim SQL As String
        SQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS"
        Dim RS As New ADODB.Recordset
        GetDefaultLOC = -1
        RS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Try
            RS.MoveFirst()
            GetDefaultLOC = RS.Fields("SYSID").Value
        Catch ex As Exception
            MsgBox("Error in GETDEFAULTLOC" & ex.ToString)
        End Try
        RS.Close()

    End Function
    ''' <summary>
    ''' Deletes every location-level row of the stock item, then rebuilds one per s3STOCKLEVELS row
    ''' at the default location holding that row's sCURRENT. A fresh seed links them: it is written
    ''' into the levels row's sLOCATION and used as the new location row's SYSID. nodo set to True
    ''' suppresses the progress bar.
    ''' </summary>
    Private Sub DefaultLocations(ByVal myStock As Long, ByVal nodo As Boolean)
        Dim cm As New OleDbCommand
        cm.CommandText = "DELETE FROM s3STOCKLOCLEVEL where sSTOCKID=" & myStock.ToString
        cm.Connection = myDad.myOleConnection
        Try
            ' A failed delete is only reported; the rebuild below still runs, so rows may be added
            ' alongside old ones.
            cm.ExecuteScalar()
        Catch EX As Exception
            MsgBox("Error in delete from s3stockloclevel" & EX.ToString)

        End Try
        Dim RS As New ADODB.Recordset
        Dim cm1 As New OleDbCommand
        Dim SQL As String
        Dim strVal As String
        SQL = "SELECT * FROM s3STOCKLEVELS WHERE sSTOCKID=" & myStock.ToString
        RS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If RS.RecordCount > 0 Then RS.MoveFirst()
        If nodo = False Then
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = RS.RecordCount
            ProgressBar1.Value = 0

        End If

        Do While Not RS.EOF
            Dim nSeed As Long = GetNewSeed(myDad)
            strVal = nSeed.ToString
            ' The update matches on stock and colour rather than SYSID, so levels rows sharing a
            ' colour all take the seed of whichever row is processed last.
            SQL = "UPDATE s3STOCKLEVELS SET sLOCATION=" & strVal.ToString & " WHERE  sSTOCKID=" & RS.Fields("sSTOCKID").Value.ToString & " AND sCOLOURID=" & RS.Fields("sCOLOURID").Value.ToString
            cm1.Connection = myDad.myOleConnection
            cm1.CommandText = SQL
            Try
                cm1.ExecuteScalar()
            Catch EX As Exception
                MsgBox("Error in update StockLEVELS" & EX.ToString)

            End Try
            ' GetDefaultLOC is queried again for each row, and its -1 on an empty location table
            ' is inserted as sLOCATIONID.
            SQL = "INSERT INTO s3STOCKLOCLEVEL (SYSID,sSTOCKID,sCOLOURID,sLOCATIONID,sNOATLOCATION) VALUES (" & strVal.ToString & "," & RS.Fields("sSTOCKID").Value.ToString & "," & RS.Fields("sCOLOURID").Value.ToString & "," & GetDefaultLOC.ToString & "," & RS.Fields("sCURRENT").Value.ToString & ")"
            cm1.Connection = myDad.myOleConnection
            cm1.CommandText = SQL
            Try
                cm1.ExecuteScalar()
            Catch EX As Exception
                MsgBox("Error in insert s3STOCKLOCLEVEL" & EX.ToString)

            End Try
            ' Advances one step per levels row, matching the Maximum set from RecordCount above.
            If nodo = False Then ProgressBar1.Value = ProgressBar1.Value + 1

            RS.MoveNext()
        Loop
        RS.Close()

    End Sub
    ''' <summary>
    ''' Resets locations for the current stock item after confirmation, with the progress bar shown.
    ''' </summary>
    Private Sub btDefLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDefLoc.Click
        If cMsgBox("Yes", "No", "Reset all Locations to default (This is destructive)", "Are you sure?", False, False) = 1 Then
            DefaultLocations(iStockSYSCODE, False)
        End If
    End Sub
End Class
