' Switches the stock record form between view mode and edit mode, and sends its field edits to the
' database through a few helpers that build OLE DB SQL from strings. btEdit_Click runs only when
' CanUserAccess allows it; it enables the editing controls, sets globEdit and SaveChanges, and
' starts tTimeOut, and ViewMode undoes all of that. The click handlers for cAvail, kbb1–kbb3,
' lStockType and lMatType call UpdateData, which runs its SQL on myDad.myOleConnection and, while
' SaveChanges is True, stamps the stock row through UpdateUserMod. Every write targets the row
' named by the shared iStockSYSCODE, and every write helper reloads iTimeOut from
' iTimeOutInterval.
Imports System.Data.OleDb
Imports ADODB
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After confirmation, walks every row of s3STOCKMASTER through an ADODB keyset recordset and
    ''' calls DefaultLocations with that row's SYSID and True, advancing ProgressBar1 by one step
    ''' per row.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Dim dblNoFound As Long
        ' The loop runs only when cMsgBox returns 1; any other result leaves every row untouched.
        If cMsgBox("Yes", "No", "Resest all items and colours Locations to deault (This is destructive)", "Are you sure?", False, False) = 1 Then

            Dim myRecordset As New Recordset
            Dim OleCommand As New OleDbCommand
            'Open the Database
            Dim sSql As String = "SELECT * FROM s3STOCKMASTER"

            ' The recordset is opened on myDad.myConnection, while the row count below is a
            ' separate query on myDad.myOleConnection.
            myRecordset.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' MoveFirst needs at least one row, so it is skipped on an empty s3STOCKMASTER.
            If Not myRecordset.EOF Then myRecordset.MoveFirst()

            'Set Progress Bar Settings
            ProgressBar1.Minimum = 0
            ' Maximum is the table's row count, so each processed row is one step: for 200 rows
            ' the bar is full after the 200th DefaultLocations call.
            ProgressBar1.Maximum = RecordCount(myDad.myOleConnection, "s3STOCKMASTER")
            ProgressBar1.Value = 0

            While Not myRecordset.EOF
                DefaultLocations(myRecordset.Fields("SYSID").Value.ToString, True)
                ' Running count of rows handled so far; it is the value shown on the progress bar.
                dblNoFound = dblNoFound + 1

                ProgressBar1.Value = dblNoFound

                myRecordset.MoveNext()
            End While
            ' Closed only after the loop, so the recordset stays open across all DefaultLocations
            ' calls.
            myRecordset.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enters edit mode only if CanUserAccess approves this form's name, the clicked button's name
    ''' and the current user id; otherwise no control or flag changes.
    ''' </summary>
    Private Sub btEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEdit.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            ' globEdit and SaveChanges are both set here and both cleared in ViewMode. The picker
            ' handlers and the write helpers check SaveChanges.
            globEdit = True
            btView.Enabled = True
            btEdit.Enabled = False

            ' tTimeOut ticks every 1000 ms, starting from a freshly loaded iTimeOut. UpdateData,
            ' InsertData, DELETEData and UpdateUserMod reload iTimeOut to the same interval after
            ' each write.
            iTimeOut = iTimeOutInterval
            tTimeOut.Interval = 1000
            tTimeOut.Enabled = True
            tTimeOut.Start()

            lbMode.Text = "Edit Mode"
            lbMode.BackColor = System.Drawing.Color.Honeydew
            SaveChanges = True

            tcTools.Enabled = True

            cAvail.Enabled = True

            kbb1.Enabled = True
            kbb2.Enabled = True
            kbb3.Enabled = True

            chkboxMadeIn.Enabled = True
            chkboxTagged.Enabled = True
            cPub.Enabled = True
            btnLUCollSetFreq.Enabled = True

            expChkBox.Enabled = True
            ' The expiry date controls are enabled only when expChkBox is already checked.
            ' Unchecked, they keep the disabled state and colours that ViewMode gave them.
            If expChkBox.Checked = True Then
                explbl.ForeColor = System.Drawing.Color.Navy

                ExpiryDate.ForeColor = System.Drawing.Color.Navy
                ExpiryDate.BackColor = System.Drawing.Color.Honeydew
                ExpiryDate.Enabled = True
                expclear.Enabled = True
            End If

            cbUsePub.Enabled = True
            ' Same rule for the publication date: dePubDate and its clear button become editable
            ' only when cbUsePub is checked.
            If cbUsePub.Checked Then
                lblPubDate.ForeColor = System.Drawing.Color.Navy
                dePubDate.ForeColor = System.Drawing.Color.Navy
                dePubDate.BackColor = System.Drawing.Color.Honeydew
                dePubDate.Enabled = True
                btnClearPubDate.Enabled = True
            End If

            btAddRange.Enabled = True
            btUpdateFromColours.Enabled = True
            btRemoveSelectedRanges.Enabled = True
            btCopyCosttoAllRanges.Enabled = True
            btCopyPricetoAllRanges.Enabled = True
            btAddNewCode.Enabled = True
            btClearPrices.Enabled = True
            btGetSuppliers.Enabled = True
            btClearSupp.Enabled = True
            btGetPackTypes.Enabled = True


            cboxRangeType.Enabled = True

            ' Each edge and groove checkbox is always enabled, but its label only when that box is
            ' checked. For example, cbE2 checked and cbE3 unchecked enables lbl_EDGE_2 and leaves
            ' lbl_EDGE_3 disabled.
            cbE1.Enabled = True
            If cbE1.Checked = True Then
                lbl_EDGE_1.Enabled = True
                lbl_EDGE_1.BackColor = System.Drawing.Color.Honeydew
            End If

            cbE2.Enabled = True
            If cbE2.Checked = True Then
                lbl_EDGE_2.Enabled = True
                lbl_EDGE_2.BackColor = System.Drawing.Color.Honeydew
            End If

            cbE3.Enabled = True
            If cbE3.Checked = True Then
                lbl_EDGE_3.Enabled = True
                lbl_EDGE_3.BackColor = System.Drawing.Color.Honeydew
            End If

            cbE4.Enabled = True
            If cbE4.Checked = True Then
                lbl_EDGE_4.Enabled = True
                lbl_EDGE_4.BackColor = System.Drawing.Color.Honeydew
            End If
            cbG1.Enabled = True
            If cbG1.Checked = True Then
                lbl_GROOVE_1.Enabled = True
                lbl_GROOVE_1.BackColor = System.Drawing.Color.Honeydew

            End If

            cbG2.Enabled = True
            If cbG2.Checked = True Then
                lbl_GROOVE_2.Enabled = True
                lbl_GROOVE_2.BackColor = System.Drawing.Color.Honeydew

            End If

            cbG3.Enabled = True
            If cbG3.Checked = True Then
                lbl_GROOVE_3.Enabled = True
                lbl_GROOVE_3.BackColor = System.Drawing.Color.Honeydew
            End If

            cbG4.Enabled = True
            If cbG4.Checked = True Then
                lbl_GROOVE_4.Enabled = True
                lbl_GROOVE_4.BackColor = System.Drawing.Color.Honeydew

            End If

            ' GroupBox1 is enabled here and again at the end of the handler.
            GroupBox1.Enabled = True
            btAddImage.Enabled = True
            btRemoveImage.Enabled = True
            chkboxPostalItem.Enabled = True
            btAddColourSelection.Enabled = True
            btUpdateColFromRanges.Enabled = True
            btRemoveSelCol.Enabled = True
            btnDelColLoc.Enabled = True
            btnAddNewLoc.Enabled = True
            btGetLocations.Enabled = True
            btAddSubFromCode.Enabled = True
            btCopySubFromProduct.Enabled = True
            btRemoveSelSub.Enabled = True
            bBOMCodeSearch.Enabled = True

            btUpdate.Enabled = True

            cbHand.Enabled = True
            tbQTY.Enabled = True

            btnMoveBomUp.Enabled = True
            btnMoveBomDown.Enabled = True
            btnSetSwapItem.Enabled = True
            btnSwapItemSearch.Enabled = True
            btnMarkSwapItem.Enabled = True
            btnSetSwapItemAll.Enabled = True
            btnRemoveChkRoute.Enabled = True
            btnAddChkChoices.Enabled = True
            BtnUp.Enabled = True
            BtnDown.Enabled = True

            cbMatE.Enabled = True
            cbLE.Enabled = True
            cbOE.Enabled = True

            cbBIN.Enabled = True
            btBatchRunCosting.Enabled = True
            btCostCurrent.Enabled = True
            rbAv.Enabled = True
            rbBest.Enabled = True
            rbWorst.Enabled = True
            btrAddNewLoc.Enabled = True
            btrGetLocations.Enabled = True

            btnDelLvlLoc.Enabled = True
            GroupBox1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' View mode needs no access check; the button only delegates to ViewMode.
    ''' </summary>
    Private Sub btView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btView.Click
        ViewMode()
    End Sub
    ''' <summary>
    ''' Public reverse of btEdit_Click. Unlike edit mode, it disables every dependent control and
    ''' resets every colour whatever the checkbox states, and it stops tTimeOut.
    ''' </summary>
    Public Sub ViewMode()
        globEdit = False
        btView.Enabled = False
        btEdit.Enabled = True

        tTimeOut.Enabled = False
        tTimeOut.Stop()

        lbMode.Text = "View Mode"
        lbMode.BackColor = System.Drawing.Color.MistyRose
        ' With SaveChanges False, the write helpers still run their SQL but skip UpdateUserMod,
        ' and the stock and material type pickers do nothing.
        SaveChanges = False

        tcTools.Enabled = False

        cAvail.Enabled = False

        kbb1.Enabled = False
        kbb2.Enabled = False
        kbb3.Enabled = False

        chkboxMadeIn.Enabled = False
        chkboxTagged.Enabled = False
        cPub.Enabled = False
        btnLUCollSetFreq.Enabled = False

        expChkBox.Enabled = False

        ' The expiry colours are reset even when expChkBox was unchecked, matching the state
        ' btEdit_Click leaves them in.
        explbl.ForeColor = System.Drawing.Color.DimGray

        ExpiryDate.ForeColor = System.Drawing.Color.DimGray
        ExpiryDate.BackColor = System.Drawing.Color.MistyRose

        ExpiryDate.Enabled = False
        expclear.Enabled = False

        cbUsePub.Enabled = False
        lblPubDate.ForeColor = System.Drawing.Color.DimGray
        dePubDate.ForeColor = System.Drawing.Color.DimGray
        dePubDate.BackColor = System.Drawing.Color.MistyRose
        dePubDate.Enabled = False
        btnClearPubDate.Enabled = False

        GroupBox1.Enabled = False
        btAddRange.Enabled = False
        btUpdateFromColours.Enabled = False
        btRemoveSelectedRanges.Enabled = False
        btCopyCosttoAllRanges.Enabled = False
        btCopyPricetoAllRanges.Enabled = False
        btAddNewCode.Enabled = False

        btClearPrices.Enabled = False
        btGetSuppliers.Enabled = False
        btClearSupp.Enabled = False


        btGetPackTypes.Enabled = False
        cboxRangeType.Enabled = False

        cbE1.Enabled = False
        cbE2.Enabled = False
        cbE3.Enabled = False
        cbE4.Enabled = False
        cbG1.Enabled = False
        cbG2.Enabled = False
        cbG3.Enabled = False
        cbG4.Enabled = False


        ' All eight edge and groove labels are disabled and recoloured unconditionally, because
        ' edit mode may have enabled any checked subset of them.
        lbl_EDGE_1.Enabled = False
        lbl_EDGE_1.BackColor = System.Drawing.Color.MistyRose
        lbl_EDGE_2.Enabled = False
        lbl_EDGE_2.BackColor = System.Drawing.Color.MistyRose
        lbl_EDGE_3.Enabled = False
        lbl_EDGE_3.BackColor = System.Drawing.Color.MistyRose
        lbl_EDGE_4.Enabled = False
        lbl_EDGE_4.BackColor = System.Drawing.Color.MistyRose
        lbl_GROOVE_1.Enabled = False
        lbl_GROOVE_1.BackColor = System.Drawing.Color.MistyRose
        lbl_GROOVE_2.Enabled = False
        lbl_GROOVE_2.BackColor = System.Drawing.Color.MistyRose
        lbl_GROOVE_3.Enabled = False
        lbl_GROOVE_3.BackColor = System.Drawing.Color.MistyRose
        lbl_GROOVE_4.Enabled = False
        lbl_GROOVE_4.BackColor = System.Drawing.Color.MistyRose
        btAddImage.Enabled = False
        btRemoveImage.Enabled = False
        chkboxPostalItem.Enabled = False
        btAddColourSelection.Enabled = False
        btUpdateColFromRanges.Enabled = False
        btRemoveSelCol.Enabled = False
        btnDelColLoc.Enabled = False
        btnAddNewLoc.Enabled = False
        btGetLocations.Enabled = False
        btAddSubFromCode.Enabled = False
        btCopySubFromProduct.Enabled = False
        btRemoveSelSub.Enabled = False
        bBOMCodeSearch.Enabled = False

        btUpdate.Enabled = False

        cbHand.Enabled = False
        tbQTY.Enabled = False

        btnMoveBomUp.Enabled = False
        btnMoveBomDown.Enabled = False
        btnSetSwapItem.Enabled = False
        btnSwapItemSearch.Enabled = False
        btnMarkSwapItem.Enabled = False
        btnSetSwapItemAll.Enabled = False
        btnRemoveChkRoute.Enabled = False
        btnAddChkChoices.Enabled = False

        BtnUp.Enabled = False
        BtnDown.Enabled = False

        cbMatE.Enabled = False
        cbBIN.Enabled = False
        cbLE.Enabled = False
        cbOE.Enabled = False
        btBatchRunCosting.Enabled = False
        btCostCurrent.Enabled = False
        rbAv.Enabled = False
        rbBest.Enabled = False
        rbWorst.Enabled = False
        btrAddNewLoc.Enabled = False
        btrGetLocations.Enabled = False
        btnDelLvlLoc.Enabled = False
        GroupBox1.Enabled = False
    End Sub
    ''' <summary>
    ''' Returns the SYSID of the first row of sTable that matches sWhere. If the query throws, it
    ''' returns -1 after showing the error. An empty result gives Nothing from ExecuteScalar, which
    ''' becomes 0 when stored in the Long.
    ''' </summary>
    Private Function GetSYSID(ByVal sTable As String, ByVal sWhere As String) As Long
        Dim cmdSelect As New OleDbCommand
        Dim lSYSID As Long = -1
        ' sTable and sWhere are concatenated as given, so callers pass a complete condition with
        ' its own quoting, e.g. "sKBBTYPECODE='AB'".
        cmdSelect.CommandText = "SELECT TOP 1 SYSID FROM " + sTable + " WHERE " + sWhere

        cmdSelect.Connection = myDad.myOleConnection
        Try
            lSYSID = cmdSelect.ExecuteScalar()
        Catch ex As Exception
            cMsgBox("OK", "Cancel", ex.ToString, "Problem in Select, E Code GETSYSIDX01134965", False, False)
        End Try
        cmdSelect.Dispose()
        Return lSYSID
    End Function
    ''' <summary>
    ''' Sets one field on the rows that match sWhere. sData is inserted without quotes, so numeric
    ''' values go through as they are, and text would have to arrive already quoted. This method has
    ''' no Try, so a failed UPDATE raises its exception to the calling handler.
    ''' </summary>
    Private Sub UpdateData(ByVal sTable As String, ByVal sField As String, ByVal sWhere As String, ByVal sData As String)
        Dim cmd As New OleDbCommand
        ' A write to s3STOCKSTRUCTURE calls UpdateDrawings first, before the UPDATE statement
        ' runs.
        If sTable = "s3STOCKSTRUCTURE" Then
            UpdateDrawings()
        End If

        cmd.CommandText = "UPDATE " + sTable + " SET " + sField + " = " + sData + " WHERE " + sWhere

        cmd.Connection = myDad.myOleConnection
        cmd.ExecuteScalar()
        ' The modification stamp is written only in edit mode, after the data change has
        ' succeeded.
        If SaveChanges = True Then
            UpdateUserMod()
        End If
        cmd.Dispose()
        iTimeOut = iTimeOutInterval
    End Sub
    ''' <summary>
    ''' Stamps the current stock row with the user id and the current date (MM/dd/yyyy) and time
    ''' (HH:mm:ss), then calls UpdateUserInfo for the same row. Str puts a leading space before a
    ''' non-negative number, e.g. Str(42) gives " 42", which the SQL accepts as part of the
    ''' assignment.
    ''' </summary>
    Private Sub UpdateUserMod()
        Dim cmd As New OleDbCommand

        cmd.CommandText = "UPDATE s3STOCKMASTER SET sUSERMOD=" + Str(myDad.UserId) + ",sDATEMOD='" + Format(Now, "MM/dd/yyyy") + "',sTIMEMOD='" + Format(Now, "HH:mm:ss") + "' WHERE SYSID=" + iStockSYSCODE.ToString

        cmd.Connection = myDad.myOleConnection
        cmd.ExecuteScalar()
        UpdateUserInfo(iStockSYSCODE)
        cmd.Dispose()
        iTimeOut = iTimeOutInterval
    End Sub
    ''' <summary>
    ''' sFields and sData are comma-separated lists placed inside parentheses. For example, sFields
    ''' "A,B" with sData "1,'x'" gives INSERT INTO t (A,B) VALUES (1,'x'), so text values must carry
    ''' their own quotes.
    ''' </summary>
    Private Sub InsertData(ByVal sTable As String, ByVal sFields As String, ByVal sData As String)

        Dim cmd As New OleDbCommand

        cmd.CommandText = "INSERT INTO " & sTable & " (" & sFields & ") VALUES (" & sData & ")"
        cmd.Connection = myDad.myOleConnection
        Try
            ' UpdateUserMod sits inside the Try after the execute, so a failed insert shows the
            ' error and skips the modification stamp.
            cmd.ExecuteScalar()
            If SaveChanges = True Then UpdateUserMod()
        Catch ex As Exception
            cMsgBox("OK", "Cancel", ex.ToString, "Problem in Insert x677534511", False, False)
        End Try

        cmd.Dispose()
        iTimeOut = iTimeOutInterval
    End Sub
    ''' <summary>
    ''' Removes every row of sTable that matches sWhere. Errors are shown rather than raised, and in
    ''' that case the modification stamp is skipped.
    ''' </summary>
    Private Sub DELETEData(ByVal sTable As String, ByVal sWhere As String)

        Dim cmd As New OleDbCommand

        cmd.CommandText = "DELETE FROM " & sTable & " WHERE " & sWhere
        cmd.Connection = myDad.myOleConnection
        Try
            cmd.ExecuteScalar()
            If SaveChanges = True Then UpdateUserMod()
        Catch ex As Exception
            cMsgBox("OK", "Cancel", ex.ToString, "Problem in Delete x327324563", False, False)
        End Try

        cmd.Dispose()
        iTimeOut = iTimeOutInterval
    End Sub


    ''' <summary>
    ''' Writes 1 or 0 to sINGUIDE on the current stock's s3STOCKDESCRIPTION row, which is keyed by
    ''' sSTOCKID rather than SYSID. The handler has no SaveChanges check, but ViewMode disables
    ''' cAvail.
    ''' </summary>
    Private Sub cAvail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAvail.Click
        Dim sData As Integer

        If cAvail.Checked = True Then
            sData = 1
        Else
            sData = 0
        End If
        UpdateData("s3STOCKDESCRIPTION", "sINGUIDE", "sSTOCKID =" + iStockSYSCODE.ToString, sData.ToString)
    End Sub

    Private Sub frmStockRecords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Turns the three checkboxes into a code. Later lines override earlier ones, so the last
    ''' matching rule wins: single boxes give K, B or A; pairs give AB, AK or BK; all three give O;
    ''' none gives X. Every combination is covered, so "na" never survives. Trace with kbb1 and kbb3
    ''' checked: K, then A, then AK, and the result stays AK.
    ''' </summary>
    Private Sub kbb1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles kbb1.Click
        Dim sKBBCodeID As String = "na"

        If kbb1.Checked = True Then sKBBCodeID = "K"
        If kbb2.Checked = True Then sKBBCodeID = "B"
        If kbb3.Checked = True Then sKBBCodeID = "A"
        If kbb3.Checked And kbb2.Checked = True Then sKBBCodeID = "AB"
        If kbb3.Checked And kbb1.Checked = True Then sKBBCodeID = "AK"
        If kbb2.Checked And kbb1.Checked = True Then sKBBCodeID = "BK"
        If kbb1.Checked And kbb2.Checked And kbb3.Checked = True Then sKBBCodeID = "O"
        If Not kbb1.Checked And Not kbb2.Checked And Not kbb3.Checked = True Then sKBBCodeID = "X"

        ' The code is looked up in s3KBBTYPE, and the Long SYSID that GetSYSID returns is passed
        ' as the text value for sKBBTYPE. A failed lookup writes -1.
        UpdateData("s3STOCKMASTER", "sKBBTYPE", "SYSID =" + iStockSYSCODE.ToString, GetSYSID("s3KBBTYPE", "sKBBTYPECODE='" + sKBBCodeID + "'"))
    End Sub

    ''' <summary>
    ''' Repeats kbb1_Click's mapping exactly, so the stored code depends only on the three states,
    ''' not on which box was clicked. Any change to the mapping must be copied to all three
    ''' handlers.
    ''' </summary>
    Private Sub kbb2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles kbb2.Click

        Dim sKBBCodeID As String = "na"

        If kbb1.Checked = True Then sKBBCodeID = "K"
        If kbb2.Checked = True Then sKBBCodeID = "B"
        If kbb3.Checked = True Then sKBBCodeID = "A"
        If kbb3.Checked And kbb2.Checked = True Then sKBBCodeID = "AB"
        If kbb3.Checked And kbb1.Checked = True Then sKBBCodeID = "AK"
        If kbb2.Checked And kbb1.Checked = True Then sKBBCodeID = "BK"
        If kbb1.Checked And kbb2.Checked And kbb3.Checked = True Then sKBBCodeID = "O"
        If Not kbb1.Checked And Not kbb2.Checked And Not kbb3.Checked = True Then sKBBCodeID = "X"

        UpdateData("s3STOCKMASTER", "sKBBTYPE", "SYSID =" + iStockSYSCODE.ToString, GetSYSID("s3KBBTYPE", "sKBBTYPECODE='" + sKBBCodeID + "'"))
    End Sub

    ''' <summary>
    ''' Third copy of the same checkbox-to-code mapping and lookup.
    ''' </summary>
    Private Sub kbb3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles kbb3.Click


        Dim sKBBCodeID As String = "na"

        If kbb1.Checked = True Then sKBBCodeID = "K"
        If kbb2.Checked = True Then sKBBCodeID = "B"
        If kbb3.Checked = True Then sKBBCodeID = "A"
        If kbb3.Checked And kbb2.Checked = True Then sKBBCodeID = "AB"
        If kbb3.Checked And kbb1.Checked = True Then sKBBCodeID = "AK"
        If kbb2.Checked And kbb1.Checked = True Then sKBBCodeID = "BK"
        If kbb1.Checked And kbb2.Checked And kbb3.Checked = True Then sKBBCodeID = "O"
        If Not kbb1.Checked And Not kbb2.Checked And Not kbb3.Checked = True Then sKBBCodeID = "X"

        UpdateData("s3STOCKMASTER", "sKBBTYPE", "SYSID =" + iStockSYSCODE.ToString, GetSYSID("s3KBBTYPE", "sKBBTYPECODE='" + sKBBCodeID + "'"))

    End Sub

    ''' <summary>
    ''' In edit mode, opens DbPicker over the non-empty stock types. The SysID column has width 0,
    ''' so it is hidden but still supplies the chosen row's SYSID.
    ''' </summary>
    Private Sub lStockType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lStockType.Click
        Dim iNoFound As Integer
        Dim iSubSelect As Integer

        If SaveChanges = True Then

            Dim ctmpLB As New ListView

            ctmpLB.Columns.Add("Description", 100, HorizontalAlignment.Center)
            ctmpLB.Columns.Add("SysID", 0, HorizontalAlignment.Center)

            Dim lvTemp As ListView = DbPicker("Stock Type", myDad.myConnection, ctmpLB, "SELECT sTYPEdesc,SYSID FROM s3STOCKTYPES WHERE sTYPEDESC<>''", False)

            ctmpLB.Dispose()

            iNoFound = 0
            iSubSelect = -1
            ' The last checked item wins: if several are checked, the highest index is used. If
            ' none is checked, iSubSelect stays -1 and nothing is written.
            For iNoFound = 0 To lvTemp.Items.Count - 1
                If lvTemp.Items(iNoFound).Checked = True Then iSubSelect = iNoFound
            Next

            If iSubSelect > -1 Then

                lStockType.Text = lvTemp.Items(iSubSelect).SubItems(0).Text
                lTYPECODE.Text = lvTemp.Items(iSubSelect).SubItems(1).Text


                ' lTYPECODE.Text holds the picked SYSID and is written unquoted. The write happens
                ' before the collection-set check below.
                UpdateData("s3STOCKDESCRIPTION", "sSTOCKTYPE", "sSTOCKID =" + iStockSYSCODE.ToString, lTYPECODE.Text)
                ' If the chosen type has bCOLLECTIONSET, the frequency panel is shown with a blank
                ' label, waiting for a choice. Otherwise the stored frequency is set to 0 and the
                ' panel is hidden.
                If GetBool("bCOLLECTIONSET", "s3STOCKTYPES", "SYSID=" & lTYPECODE.Text, myDad) = True Then
                    pCollSetFreq.Visible = True
                    lCollSetFreq.Text = ""
                Else
                    ' The Integer 0 is converted to the text "0" for UpdateData's sData parameter.
                    UpdateData("s3STOCKDESCRIPTION", "SYSSTOCKCOLLSETFREQ", "sSTOCKID =" + iStockSYSCODE.ToString, 0)
                    pCollSetFreq.Visible = False
                    lCollSetFreq.Text = ""
                End If
            End If

            lvTemp.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same picker pattern for s3MATERIALTYPE. Its write goes to s3STOCKSTRUCTURE, so UpdateData
    ''' also calls UpdateDrawings.
    ''' </summary>
    Private Sub lMatType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lMatType.Click
        Dim iNoFound As Integer
        Dim iSubSelect As Integer

        If SaveChanges = True Then
            Dim ctmpLB As New ListView

            ctmpLB.Columns.Add("Description", 100, HorizontalAlignment.Center)
            ctmpLB.Columns.Add("SysID", 0, HorizontalAlignment.Center)

            Dim lvTemp As ListView = DbPicker("Material Type", myDad.myConnection, ctmpLB, "SELECT sDESCRIPTION,SYSID FROM s3MATERIALTYPE", False)

            ctmpLB.Dispose()

            iNoFound = 0
            iSubSelect = -1
            For iNoFound = 0 To lvTemp.Items.Count - 1
                If lvTemp.Items(iNoFound).Checked = True Then iSubSelect = iNoFound
            Next

            ' A value of -1 means the picker closed with nothing checked, so the label and the
            ' database are left unchanged.
            If iSubSelect > -1 Then

                lMatType.Text = lvTemp.Items(iSubSelect).SubItems(0).Text
                lMATTYPECODE.Text = lvTemp.Items(iSubSelect).SubItems(1).Text


                UpdateData("s3STOCKSTRUCTURE", "sMATERIALTYPE", "sSTOCKID =" + iStockSYSCODE.ToString, lMATTYPECODE.Text)
            End If

            lvTemp.Dispose()
        End If
    End Sub

End Class
