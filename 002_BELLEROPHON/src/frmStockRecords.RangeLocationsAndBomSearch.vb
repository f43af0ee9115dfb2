' Event handlers for the stock records form: paging through a stock item's location levels,
' swapping back to the previously viewed item, recomputing a stored per-part cost average, issuing
' new codes, showing the drawing and searching type-9 stock by code, size and material. Every
' query is built as concatenated SQL and run through ADODB recordsets on myDad.myConnection, and
' results go straight into form labels, list views or s3SYSTEMVARS. Paging state lives in the
' lrLocN, lrLocTot and lrLOCSYSID labels, and the material filter lives in lBOMMatTypeID, where
' "0" means no filter. The picker or the clear button must set that ID before a search uses it,
' and LoadCostVars must fill the labour and overhead boxes before btGetParts divides by them.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports ADODB
Imports DevExpress.XtraEditors

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Moves to the next location level of the selected range row. Rows are ordered by SYSID and
    ''' the query asks only for SYSIDs above the one shown, so the first row returned is the next
    ''' level. A row must be selected in lvRangeLevels, because SelectedItems(0) is read without a
    ''' check.
    ''' </summary>
    Private Sub btNextRLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNextRLoc.Click
        'check if next icon is visible is yes then build the locations
        If Val(lrLocN.Text) < Val(lrLocTot.Text) And lrLocTot.Text <> "" Then

            Dim strSQL As String
            strSQL = ""
            Dim RSET As New Recordset
            Dim RSET1 As New Recordset

            ' Subitem 2 of the selected range row holds the colour ID used in the filter.
            strSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & Me.iStockSYSCODE.ToString & " AND sCOLOURID=" & Me.lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text
            strSQL = strSQL & " AND SYSID >" & Me.lrLOCSYSID.Text & " ORDER BY SYSID ASC"
            RSET.Open(strSQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If RSET.RecordCount > 0 Then
                RSET.MoveFirst()
                ' Advances the visible counter, for example from 2 of 5 to 3 of 5.
                Me.lrLocN.Text = CDbl(Me.lrLocN.Text) + 1
                Me.lrLocLev.Text = RSET.Fields("sNOATLOCATION").Value.ToString

                Me.lrLOCSYSID.Text = RSET.Fields("SYSID").Value.ToString
                ' Looks up the physical base, row, rack and bay for the level's sLOCATIONID.
                strSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & RSET.Fields("sLOCATIONID").Value.ToString
                RSET1.Open(strSQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If RSET1.RecordCount > 0 Then
                    RSET.MoveFirst()
                    Me.lrBase.Text = RSET1.Fields("BASE").Value.ToString
                    Me.lrRow.Text = RSET1.Fields("ROW").Value.ToString
                    Me.lrRack.Text = RSET1.Fields("RACK").Value.ToString
                    Me.lrBay.Text = RSET1.Fields("BAY").Value.ToString
                Else
                    Me.lrLocTot.Text = "0"
                    Me.lrLocN.Text = "0"
                    Me.lrLocLev.Text = "na"
                    Me.lrLOCSYSID.Text = "na"
                    Me.lrBase.Text = "na"
                    Me.lrRow.Text = "na"
                    Me.lrRack.Text = "na"
                    Me.lrBay.Text = "na"
                End If
                RSET1.Close()
            Else
                Me.lrLocTot.Text = "0"
                Me.lrLocN.Text = "0"
                Me.lrLocLev.Text = "na"
                Me.lrLOCSYSID.Text = "na"
                Me.lrBase.Text = "na"
                Me.lrRow.Text = "na"
                Me.lrRack.Text = "na"
                Me.lrBay.Text = "na"
            End If

            RSET.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only shows a message. The labour figure used in the average comes from LoadCostVars.
    ''' </summary>
    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLabour.Click
        MsgBox("Further Development Required", MsgBoxStyle.Critical, "Pull through from Opera")
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOverhead.Click
        MsgBox("Further Development Required", MsgBoxStyle.Critical, "Pull through from Opera")
    End Sub

    ''' <summary>
    ''' Swaps the current and previous stock codes, so pressing Back twice returns to the start. For
    ''' example, with current 120 and back 87, item 87 is loaded and back becomes 120. If the back
    ''' code has no master row, nothing is loaded and the back code is set to the current code.
    ''' </summary>
    Private Sub btBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBack.Click
        Dim RS As New Recordset
        Dim strSQL As String

        Dim lCurCode As Long
        lCurCode = Me.iStockSYSCODE
        strSQL = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID=" & Me.iBackStockSYSCODE.ToString
        RS.Open(strSQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If RS.RecordCount > 0 Then
            RS.MoveFirst()
            Me.iStockSYSCODE = RS.Fields("SYSID").Value
            Me.UpdateTabs(Me.iStockSYSCODE)

        End If
        RS.Close()
        ' Runs whether or not the load succeeded.
        Me.iBackStockSYSCODE = lCurCode
        edgechecks()
    End Sub

    ''' <summary>
    ''' Reads the four cost values stored in s3SYSTEMVARS by sCOLNAME. TOTPARTS and TOTAV are the
    ''' same keys that btGetParts writes.
    ''' </summary>
    Private Sub LoadCostVars()
        Me.tbTot.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='TOTPARTS'")
        Me.tbTotAv.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='TOTAV'")
        Me.tbLabour.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='LABOUR'")
        Me.tbOver.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='OVERHEAD'")
    End Sub

    ''' <summary>
    ''' Counts the parts behind every order line dated strictly between one year ago and today whose
    ''' item has sMADEIN = 1. A stock item ordered on several lines is counted once per line. The
    ''' count and the resulting (labour + overhead) / parts average are stored back in s3SYSTEMVARS.
    ''' </summary>
    Private Sub btGetParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetParts.Click
        Dim RSETJHalc As New ADODB.Recordset 'remember to add reference to Microsoft ActiveX Data Objects 2.8 Library in .Net
        Try

            Cursor.Current = Cursors.WaitCursor

            ' Dates are sent as MM/dd/yyyy literals. Both bounds are exclusive, so orders dated
            ' exactly today or exactly one year ago are not included.
            Dim strSQL2 As String = "SELECT     s3ORDERDETAIL.sITEM " & _
                                    "FROM  s3ORDERDETAIL INNER JOIN " & _
                                    "s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN " & _
                                    "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                                    "WHERE (s3ORDERS.ORDDATE > '" & Format(Now.AddYears(-1), "MM/dd/yyyy") & "') AND (s3ORDERS.ORDDATE < '" & Format(Now, "MM/dd/yyyy") & "') " & _
                                    "AND (s3STOCKDESCRIPTION.sMADEIN = 1)"


            RSETJHalc.ActiveConnection = Me.myDad.myConnection
            RSETJHalc.Open(strSQL2, , CursorTypeEnum.adOpenDynamic)

            ' On an empty result MoveFirst raises an error. The outer Catch then closes the
            ' recordset and reports it, and nothing is saved.
            RSETJHalc.MoveFirst()
            Me.pbBatch.Minimum = 0
            Me.pbBatch.Value = 0
            ' The progress maximum comes from a separate COUNT with the same filter, so it matches
            ' the number of lines the loop visits.
            Me.pbBatch.Maximum = GetDATA("myCNT", "SELECT COUNT (s3ORDERDETAIL.SYSID) as myCNT FROM  s3ORDERDETAIL INNER JOIN s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID WHERE (s3ORDERS.ORDDATE > '" & Format(Now.AddYears(-1), "MM/dd/yyyy") & "') AND (s3ORDERS.ORDDATE < '" & Format(Now, "MM/dd/yyyy") & "') AND (s3STOCKDESCRIPTION.sMADEIN = 1)")

            Dim iCnt As Integer = 0
            While RSETJHalc.EOF = False
                ' A failure for one item is swallowed. That item adds no parts and does not
                ' advance the progress bar.
                Try
                    iCnt += s3GBCode.GetMyParts(RSETJHalc.Fields("sITEM").Value, Me.myDad).Items.Count
                    Me.pbBatch.Value = Me.pbBatch.Value + 1
                Catch ex As Exception
                End Try
                RSETJHalc.MoveNext()
            End While

            RSETJHalc.Close()

            Me.tbTot.Text = iCnt.ToString
            ' Persisted so LoadCostVars shows this total the next time it runs.
            UpdateData("s3SYSTEMVARS", "sVALUE", "sCOLNAME='TOTPARTS'", Me.tbTot.Text)

            ' With zero parts the division is skipped and the old TOTAV is kept. Example: labour
            ' 5000 and overhead 3000 over 300 parts gives 26.666…, formatted as "26.67".
            If iCnt > 0 Then
                Me.tbTotAv.Text = Format((CDbl(Me.tbLabour.Text) + CDbl(Me.tbOver.Text)) / Me.tbTot.Text, "#.##")
                UpdateData("s3SYSTEMVARS", "sVALUE", "sCOLNAME='TOTAV'", Me.tbTotAv.Text)
            End If


        Catch ex As Exception
            If RSETJHalc.State <> ObjectStateEnum.adStateClosed Then
                RSETJHalc.Close()
            End If
            s3GBCode.cMsgBoxOK("Ok", ex.Message, "Get Parts", True, False)
        End Try
        ' Restores the cursor on both the success and error paths.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub tvBom_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvBom.AfterSelect

    End Sub

    ''' <summary>
    ''' Access is checked against the form name and the clicked control's name before a code is
    ''' generated.
    ''' </summary>
    Private Sub btJHCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btJHCode.Click
        If s3GBCode.CanUserAccess(Me.myDad, Me.Name, sender.name, Me.myDad.UserId.ToString, False) Then
            Dim sCode As String
            sCode = s3GBCode.GetNewCode(Me.myDad)
            s3GBCode.cMsgBoxOK("Ok", "Your new unique code is - " & sCode & vbNewLine & "It has been copied to the clipboard", "New Code", False, True)
            ' Clears the clipboard before placing only the new code on it.
            Clipboard.Clear()
            Clipboard.SetText(sCode)
        End If
    End Sub

    ''' <summary>
    ''' Opens a separate maximised viewer that shows the current drawing zoomed, titled with the
    ''' product code.
    ''' </summary>
    Private Sub pbDrawing_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDrawing.DoubleClick
        Dim myImageView As New frmImageView
        myImageView.lTopBar.Text = Me.lProductCode.Text
        myImageView.PictureBox2.Image = Me.pbDrawing.Image
        myImageView.PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        myImageView.WindowState = FormWindowState.Maximized
        myImageView.Show()
    End Sub

    Private Sub pbDrawing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDrawing.Click
    End Sub

    Private Sub txtRouteDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub txtRouteDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Searches stock with sTYPECODE 9, joined to its type and structure, and lists one row per
    ''' match sorted by X then Y. Each filter is added only when its input is set.
    ''' </summary>
    Private Sub bBOMCodeSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBOMCodeSearch.Click
        Cursor.Current = Cursors.WaitCursor

        Me.lvBOMSearch.Items.Clear()

        Dim strSQL As String = ""
        Dim RSET1 As New Recordset
        Dim tstGroove1, tstGroove2, tstGroove3, tstGroove4 As String
        Dim tstGroove5, tstGroove6, tstGroove7, tstGroove8 As String
        Dim tstGroove9, tstGroove10, tstGroove11, tstGroove12 As String
        Dim tstGroove13, tstGroove14 As String


        Dim whereStr As String = ""
        Dim xStr As String = ""
        Dim yStr As String = ""
        Dim matTstr As String = ""

        strSQL = "SELECT * FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
        strSQL = strSQL & " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
        strSQL = strSQL & "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID "

        If Me.tbBOMCodeSearch.Text = "" Then
            whereStr = "(s3STOCKTYPES.sTYPECODE=9) "
        Else
            ' Quotes are doubled so the text stays inside the LIKE literal, for example O'Neil
            ' becomes O''Neil. The code is matched anywhere in sOURCODE.
            whereStr = "(s3STOCKDESCRIPTION.sOURCODE LIKE '%" & Replace(Me.tbBOMCodeSearch.Text, "'", "''") & "%' AND s3STOCKTYPES.sTYPECODE=9) "
        End If

        If Me.tbBOMX.Text = "" Then
            xStr = ""
        Else
            ' Val keeps the leading number and drops the rest ("12abc" gives 12, "abc" gives 0).
            ' Trim removes the leading space that Str adds to positive numbers.
            xStr = "AND (s3STOCKSTRUCTURE.sX=" & Trim(Str(Val(Me.tbBOMX.Text))) & ") "
        End If

        If Me.tbBOMY.Text = "" Then
            yStr = ""
        Else
            yStr = "AND (s3STOCKSTRUCTURE.sY=" & Trim(Str(Val(Me.tbBOMY.Text))) & ") "
        End If

        If Me.lBOMMatTypeID.Text = "0" Then
            matTstr = ""
        Else
            ' lBOMMatTypeID holds the SYSID chosen in the material picker. "0" means no material
            ' filter.
            matTstr = "AND s3STOCKSTRUCTURE.sMATERIALTYPE=" & Me.lBOMMatTypeID.Text
        End If

        strSQL = strSQL & "WHERE " & whereStr & xStr & yStr & matTstr

        strSQL = strSQL & " ORDER BY sX,sY ASC"
        RSET1.Open(strSQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        ' The count is shown even when it is zero.
        Me.lblBOMSearchResults.Text = RSET1.RecordCount.ToString & " found"
        If RSET1.RecordCount > 0 Then
            RSET1.MoveFirst()
            While RSET1.EOF = False
                ' Each of the four grooves is shown only when its x or y is non-zero, and is then
                ' built as "x" & "x" & z. For example, 10, 5 and 3 give "10x5x3". Variables 1, 5
                ' and 9 belong to groove 1, 2, 6 and 10 to groove 2, and so on.
                If (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE1x").Value) = 0) And (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE1y").Value) = 0) Then
                    tstGroove1 = ""
                    tstGroove5 = ""
                    tstGroove9 = ""
                Else
                    tstGroove1 = s3GBCode.FixNull(RSET1.Fields("sGROOVE1x").Value).ToString & "x"
                    tstGroove5 = s3GBCode.FixNull(RSET1.Fields("sGROOVE1y").Value).ToString & "x"
                    tstGroove9 = s3GBCode.FixNull(RSET1.Fields("sGROOVE1z").Value).ToString
                End If

                If (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE2x").Value) = 0) And (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE2y").Value) = 0) Then
                    tstGroove2 = ""
                    tstGroove6 = ""
                    tstGroove10 = ""
                Else
                    tstGroove2 = s3GBCode.FixNull(RSET1.Fields("sGROOVE2x").Value).ToString & "x"
                    tstGroove6 = s3GBCode.FixNull(RSET1.Fields("sGROOVE2y").Value).ToString & "x"
                    tstGroove10 = s3GBCode.FixNull(RSET1.Fields("sGROOVE2z").Value).ToString
                End If

                If (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE3x").Value) = 0) And (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE3y").Value) = 0) Then
                    tstGroove3 = ""
                    tstGroove7 = ""
                    tstGroove11 = ""
                Else
                    tstGroove3 = s3GBCode.FixNull(RSET1.Fields("sGROOVE3x").Value).ToString & "x"
                    tstGroove7 = s3GBCode.FixNull(RSET1.Fields("sGROOVE3y").Value).ToString & "x"
                    tstGroove11 = s3GBCode.FixNull(RSET1.Fields("sGROOVE3z").Value).ToString
                End If

                If (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE4x").Value) = 0) And (s3GBCode.FixNullDbl(RSET1.Fields("sGROOVE4y").Value) = 0) Then
                    tstGroove4 = ""
                    tstGroove8 = ""
                    tstGroove12 = ""
                Else
                    tstGroove4 = s3GBCode.FixNull(RSET1.Fields("sGROOVE4x").Value).ToString & "x"
                    tstGroove8 = s3GBCode.FixNull(RSET1.Fields("sGROOVE4y").Value).ToString & "x"
                    tstGroove12 = s3GBCode.FixNull(RSET1.Fields("sGROOVE4z").Value).ToString
                End If
                ' Columns are code, description, X, Y, Z, then grooves 1 to 4, in the order the
                ' subitems are added.
                Dim myitem As New ListViewItem(s3GBCode.FixNull(RSET1.Fields("sOURCODE").Value))
                myitem.SubItems.Add(s3GBCode.FixNull(RSET1.Fields("sDESCRIPTION").Value))
                myitem.SubItems.Add(s3GBCode.FixNullInt(RSET1.Fields("sX").Value))
                myitem.SubItems.Add(s3GBCode.FixNullInt(RSET1.Fields("sY").Value))
                myitem.SubItems.Add(s3GBCode.FixNullInt(RSET1.Fields("sZ").Value))
                myitem.SubItems.Add(tstGroove1 & tstGroove5 & tstGroove9)
                myitem.SubItems.Add(tstGroove2 & tstGroove6 & tstGroove10)
                myitem.SubItems.Add(tstGroove3 & tstGroove7 & tstGroove11)
                myitem.SubItems.Add(tstGroove4 & tstGroove8 & tstGroove12)
                ' The sold-by radio buttons are set for each row, so after the loop they reflect
                ' the last row with L, A or E. Other values leave them unchanged.
                If RSET1.Fields("sSOLDBY").Value.ToString = "L" Then
                    Me.rbLengths.Checked = True
                End If
                If RSET1.Fields("sSOLDBY").Value.ToString = "A" Then
                    Me.rbArea.Checked = True
                End If
                If RSET1.Fields("sSOLDBY").Value.ToString = "E" Then
                    Me.rbEach.Checked = True
                End If

                Me.lvBOMSearch.Items.Add(myitem)
                RSET1.MoveNext()
            End While
        End If
        RSET1.Close()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enter (key value 13) runs the search, the same as in the X and Y boxes.
    ''' </summary>
    Private Sub tbBOMCodeSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBOMCodeSearch.KeyDown
        If e.KeyValue = 13 Then
            Me.bBOMCodeSearch.PerformClick()
        End If
    End Sub

    Private Sub tbBOMCodeSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBOMCodeSearch.TextChanged

    End Sub

    ''' <summary>
    ''' Sorts the results by the clicked column.
    ''' </summary>
    Private Sub lvBOMSearch_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvBOMSearch.ColumnClick
        s3GBCode.SortListView(Me.lvBOMSearch, e.Column)
    End Sub

    ''' <summary>
    ''' Copies the code of the double-clicked result into tbAddCode.
    ''' </summary>
    Private Sub lvBOMSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBOMSearch.DoubleClick
        If Me.lvBOMSearch.SelectedItems.Count > 0 Then
            Me.tbAddCode.Text = Me.lvBOMSearch.SelectedItems(0).SubItems.Item(0).Text
        End If
    End Sub

    Private Sub lvBOMSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvBOMSearch.SelectedIndexChanged

    End Sub

    Private Sub tbBOMSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBOMX.KeyDown
        If e.KeyValue = 13 Then
            Me.bBOMCodeSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' A key is swallowed whenever AllowNumber returns True for it. Other keys reach the X box.
    ''' </summary>
    Private Sub tbBOMSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbBOMX.KeyPress
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbBOMSize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBOMX.TextChanged

    End Sub

    ''' <summary>
    ''' Opens a database picker of material types. The SysID column has zero width, so it is hidden
    ''' but still readable. If several rows come back selected, the last one wins. If none is
    ''' selected, the current filter is left unchanged.
    ''' </summary>
    Private Sub lBOMMatType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lBOMMatType.Click
        Dim lvMats As New System.Windows.Forms.ListView

        lvMats.Columns.Add("Description", 100, HorizontalAlignment.Center)
        lvMats.Columns.Add("SysID", 0, HorizontalAlignment.Center)

        Dim lvPick As System.Windows.Forms.ListView
        lvPick = s3GBCode.DbPickerNoTick("Material Type", Me.myDad.myConnection, lvMats, "SELECT sDESCRIPTION,SYSID FROM s3MATERIALTYPE", False)

        ' The template list view is disposed once the picker has returned its own list.
        lvMats.Dispose()
        Dim K As Integer
        Dim iSel As Integer = -1
        For K = 0 To lvPick.Items.Count - 1
            If lvPick.Items(K).Selected = True Then
                iSel = K
            End If
        Next
        If iSel > -1 Then
            Me.lBOMMatType.Text = lvPick.Items(iSel).SubItems(0).Text
            Me.lBOMMatTypeID.Text = lvPick.Items(iSel).SubItems(1).Text
        End If
        lvPick.Dispose()
    End Sub

    ''' <summary>
    ''' Resets the ID to "0", which the search reads as no material filter.
    ''' </summary>
    Private Sub bClearBOMMatType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClearBOMMatType.Click
        Me.lBOMMatType.Text = ""
        Me.lBOMMatTypeID.Text = "0"
    End Sub

    Private Sub tbBOMY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBOMY.KeyDown
        If e.KeyValue = 13 Then
            Me.bBOMCodeSearch.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The Y box uses the same key rule as the X box.
    ''' </summary>
    Private Sub tbBOMY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbBOMY.KeyPress
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

End Class
