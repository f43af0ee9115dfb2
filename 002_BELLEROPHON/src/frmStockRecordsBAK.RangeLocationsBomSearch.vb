' Adds locations for the selected range in s3STOCKLOCLEVEL and steps through them with Previous
' and Next buttons. The position is kept in lrLocN out of lrLocTot, and the shown row's SYSID is
' kept in lrLOCSYSID. Other handlers jump back to the previous stock record, load and recompute
' shared cost variables in s3SYSTEMVARS, issue a new code, and show the drawing full size. A BOM
' search fills lvBOMSearch, and double-clicking a result puts its code into tbAddCode for the
' component-adding handler. The location handlers all use the colour id in subitem 2 of the row
' selected in lvRangeLevels.
Imports DevExpress.XtraTreeList.Nodes
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization
Imports ADODB
Imports DevExpress.XtraTreeList
Imports DevExpress.Utils.Serializing

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a location through DbPicker and links it to this stock item and the selected
    ''' range's colour with a quantity of 0. It does so only if that location is not already linked,
    ''' and the user confirms. GetRangeLevels then reloads the levels.
    ''' </summary>
    Private Sub btrAddNewLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btrAddNewLoc.Click
        If lvRangeLevels.SelectedItems.Count > 0 Then
            Cursor.Current = Cursors.WaitCursor
            ' These column definitions shape the picker's list. The fifth column, index 4, carries
            ' the location SYSID used below.
            Dim lvWorking As New ListView
            With lvWorking
                .Columns.Add("Base", 30, HorizontalAlignment.Center)
                .Columns.Add("Row", 15, HorizontalAlignment.Center)
                .Columns.Add("Rack", 15, HorizontalAlignment.Center)
                .Columns.Add("Bay", 15, HorizontalAlignment.Center)
                .Columns.Add("ID", 20, HorizontalAlignment.Center)
            End With
            Dim lv As ListView = s3GBCode.DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lvWorking, "SELECT BASE,ROW,RACK,BAY,SYSID FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
            Cursor.Current = Cursors.Default
            Dim intLoop As Integer
            Dim intLoc As Integer = -1
            ' If several locations are ticked, the last one wins because intLoc is overwritten
            ' each time. A value of -1 means none was ticked, and nothing is added.
            For intLoop = 0 To lv.Items.Count - 1
                If lv.Items(intLoop).Checked = True Then
                    intLoc = intLoop
                End If
            Next
            Dim strSQL As String
            If intLoc > -1 Then
                strSQL = ""
                Dim myRs As New Recordset
                Dim blDup As Boolean = False
                strSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text
                ' In ADO, cursor type 1 is adOpenKeyset and lock type -1 is adLockUnspecified. A
                ' keyset cursor gives a real RecordCount for the check below.
                myRs.Open(strSQL, myDad.myConnection, 1, -1)
                If myRs.RecordCount > 0 Then
                    myRs.MoveFirst()
                    While myRs.EOF = False
                        ' Each existing sLOCATIONID is compared with the picked ID text through a
                        ' late-bound conversion. Any match marks the location as a duplicate.
                        If myRs.Fields("sLOCATIONID").Value = lv.Items(intLoc).SubItems(4).Text Then
                            blDup = True
                        End If
                        myRs.MoveNext()
                    End While
                End If
                myRs.Close()
                If blDup = False Then
                    If s3GBCode.cMsgBox("Yes", "No", "Add this New Location for the Item?", "Confirm New Location", False, False) = 1 Then
                        Dim sNSEED As String = s3GBCode.GetNewSeed(myDad).ToString
                        InsertData("s3STOCKLOCLEVEL", "SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID", sNSEED & "," & iStockSYSCODE.ToString & "," & lv.Items(intLoc).SubItems(4).Text & ",0," & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text)
                        GetRangeLevels()
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "You cannot add the location to the Item in this Range as it aleady exists.", "Error", False, False)
                End If
            End If
            lv.Dispose()
            lvWorking.Dispose()
        Else
            s3GBCode.cMsgBoxOK("Ok", "You must Select a Range from above for the New Location.", "New Location Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Moves to the previous location row by taking the largest SYSID below the current one. This
    ''' treats SYSID order as the display order. A row must be selected in lvRangeLevels. If no
    ''' earlier row or no location record is found, the counters and labels are reset to "0" and
    ''' "na".
    ''' </summary>
    Private Sub btPrevRLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrevRLoc.Click
        If lrLocN.Text <> "" Then
            ' The comparison relies on late-bound conversion of the label text to a number.
            If lrLocN.Text > 1 Then
                Dim strSQL As String
                strSQL = ""
                Dim myRs As New Recordset
                Dim myRs2 As New Recordset
                strSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text
                ' Descending order puts the nearest smaller SYSID first.
                strSQL = strSQL & " AND SYSID <" & lrLOCSYSID.Text & " ORDER BY SYSID DESC"
                myRs.Open(strSQL, myDad.myConnection, 1, -1)
                If myRs.RecordCount > 0 Then
                    myRs.MoveFirst()
                    lrLocN.Text = lrLocN.Text - 1
                    lrLocLev.Text = myRs.Fields("sNOATLOCATION").Value.ToString
                    lrLOCSYSID.Text = myRs.Fields("SYSID").Value.ToString
                    ' Looks up the base, row, rack and bay shown for the location linked from that
                    ' row.
                    strSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & myRs.Fields("sLOCATIONID").Value.ToString
                    myRs2.Open(strSQL, myDad.myConnection, 1, -1)
                    If myRs2.RecordCount > 0 Then
                        myRs.MoveFirst()
                        lrBase.Text = myRs2.Fields("BASE").Value.ToString
                        lrRow.Text = myRs2.Fields("ROW").Value.ToString
                        lrRack.Text = myRs2.Fields("RACK").Value.ToString
                        lrBay.Text = myRs2.Fields("BAY").Value.ToString
                    Else
                        lrLocTot.Text = "0"
                        lrLocN.Text = "0"
                        lrLocLev.Text = "na"
                        lrLOCSYSID.Text = "na"
                        lrBase.Text = "na"
                        lrRow.Text = "na"
                        lrRack.Text = "na"
                        lrBay.Text = "na"
                    End If
                    myRs2.Close()
                Else
                    lrLocTot.Text = "0"
                    lrLocN.Text = "0"
                    lrLocLev.Text = "na"
                    lrLOCSYSID.Text = "na"
                    lrBase.Text = "na"
                    lrRow.Text = "na"
                    lrRack.Text = "na"
                    lrBay.Text = "na"
                End If
                myRs.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Previous handler, but moves forward only while the position is below the total.
    ''' Val turns "na" or empty text into 0. For example, 2 of 3 moves on, and 3 of 3 does nothing.
    ''' </summary>
    Private Sub btNextRLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNextRLoc.Click
        If Val(lrLocN.Text) < Val(lrLocTot.Text) And lrLocTot.Text <> "" Then
            Dim strSQL As String
            strSQL = ""
            Dim myRs As New Recordset
            Dim myRs2 As New Recordset
            strSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text
            ' Ascending order puts the nearest larger SYSID first.
            strSQL = strSQL & " AND SYSID >" & lrLOCSYSID.Text & " ORDER BY SYSID ASC"
            myRs.Open(strSQL, myDad.myConnection, 1, -1)
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                ' The label text converts to a number before 1 is added, so "2" becomes 3.
                lrLocN.Text = lrLocN.Text + 1
                lrLocLev.Text = myRs.Fields("sNOATLOCATION").Value.ToString
                lrLOCSYSID.Text = myRs.Fields("SYSID").Value.ToString
                strSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & myRs.Fields("sLOCATIONID").Value.ToString
                myRs2.Open(strSQL, myDad.myConnection, 1, -1)
                If myRs2.RecordCount > 0 Then
                    myRs.MoveFirst()
                    lrBase.Text = myRs2.Fields("BASE").Value.ToString
                    lrRow.Text = myRs2.Fields("ROW").Value.ToString
                    lrRack.Text = myRs2.Fields("RACK").Value.ToString
                    lrBay.Text = myRs2.Fields("BAY").Value.ToString
                Else
                    lrLocTot.Text = "0"
                    lrLocN.Text = "0"
                    lrLocLev.Text = "na"
                    lrLOCSYSID.Text = "na"
                    lrBase.Text = "na"
                    lrRow.Text = "na"
                    lrRack.Text = "na"
                    lrBay.Text = "na"
                End If
                myRs2.Close()
            Else
                lrLocTot.Text = "0"
                lrLocN.Text = "0"
                lrLocLev.Text = "na"
                lrLOCSYSID.Text = "na"
                lrBase.Text = "na"
                lrRow.Text = "na"
                lrRack.Text = "na"
                lrBay.Text = "na"
            End If
            myRs.Close()
        End If
    End Sub
    ''' <summary>
    ''' Shows a fixed message only; nothing is read or written.
    ''' </summary>
    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLabour.Click
        MsgBox("Further Development Required", MsgBoxStyle.Critical, "Pull through from Opera")

    End Sub
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOverhead.Click
        MsgBox("Further Development Required", MsgBoxStyle.Critical, "Pull through from Opera")
    End Sub
    ''' <summary>
    ''' Swaps the current and back stock ids so that pressing again returns to the first record. The
    ''' screen reloads only if the back id exists in s3STOCKMASTER, but the back id is swapped
    ''' either way.
    ''' </summary>
    Private Sub btBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBack.Click
        Dim myRs As New Recordset
        Dim strSQL As String
        Dim sSTOCKCODE As Long = iStockSYSCODE
        strSQL = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID=" & iBackStockSYSCODE.ToString
        myRs.Open(strSQL, myDad.myConnection, 1, -1)
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            iStockSYSCODE = myRs.Fields("SYSID").Value
            UpdateTabs(iStockSYSCODE)
        End If
        myRs.Close()
        iBackStockSYSCODE = sSTOCKCODE
        edgechecks()
    End Sub
    ''' <summary>
    ''' Fills the four cost boxes from s3SYSTEMVARS, each looked up by its sCOLNAME key.
    ''' </summary>
    Private Sub LoadCostVars()
        tbTot.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='TOTPARTS'")
        tbTotAv.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='TOTAV'")
        tbLabour.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='LABOUR'")
        tbOver.Text = GetDATA("sVALUE", "SELECT sVALUE FROM s3SYSTEMVARS where sCOLNAME='OVERHEAD'")
    End Sub
    ''' <summary>
    ''' Adds up the part counts from GetMyParts for each order line of a made-in item dated within
    ''' the last year, and saves the total as TOTPARTS. With a non-zero total it saves (labour +
    ''' overhead) / parts as TOTAV. For example, 5000 + 3000 over 300 parts gives "26.67".
    ''' </summary>
    Private Sub btGetParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetParts.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim myRS As New Recordset
            Dim strSql As String
            ' Order dates must fall strictly between the date one year ago and today, compared as
            ' MM/dd/yyyy text.
            strSql = "SELECT     s3ORDERDETAIL.sITEM " & _
                    "FROM  s3ORDERDETAIL INNER JOIN " & _
                    "s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN " & _
                    "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                    "WHERE (s3ORDERS.ORDDATE > '" & Format(Now.AddYears(-1), "MM/dd/yyyy") & "') AND (s3ORDERS.ORDDATE < '" & Format(Now(), "MM/dd/yyyy") & "') AND (s3STOCKDESCRIPTION.sMADEIN = 1)"

            myRS.ActiveConnection = myDad.myConnection
            ' A dynamic cursor may not report RecordCount, so the bar's maximum comes from a
            ' separate COUNT over the same joins. With no rows, MoveFirst raises and the outer
            ' handler shows the message.
            myRS.Open(strSql, System.Reflection.Missing.Value, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
            myRS.MoveFirst()
            pbBatch.Minimum = 0
            pbBatch.Value = 0
            pbBatch.Maximum = GetDATA("myCNT", "SELECT COUNT (s3ORDERDETAIL.SYSID) as myCNT " & _
                    "FROM  s3ORDERDETAIL INNER JOIN " & _
                    "s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN " & _
                    "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                    "WHERE (s3ORDERS.ORDDATE > '" & Format(Now.AddYears(-1), "MM/dd/yyyy") & "') AND (s3ORDERS.ORDDATE < '" & Format(Now(), "MM/dd/yyyy") & "') AND (s3STOCKDESCRIPTION.sMADEIN = 1)")
            Dim iTotalParts As Integer = 0
            While myRS.EOF = False
                Try

                    ' Every order line counts on its own, so an item that appears on several lines
                    ' adds its parts each time. A failing item is skipped without advancing the
                    ' bar.
                    iTotalParts = iTotalParts + s3GBCode.GetMyParts(myRS.Fields("sITEM").Value, myDad).Items.Count()
                    pbBatch.Value = pbBatch.Value + 1
                Catch ex As Exception
                End Try
                myRS.MoveNext()
            End While
            myRS.Close()
            tbTot.Text = iTotalParts.ToString
            UpdateData("s3SYSTEMVARS", "sVALUE", "sCOLNAME='TOTPARTS'", tbTot.Text)
            ' The average is skipped when the total is zero, which avoids a division by zero.
            ' tbLabour and tbOver must hold numbers.
            If iTotalParts > 0 Then
                tbTotAv.Text = Format((CDbl(tbLabour.Text) + CDbl(tbOver.Text)) / CDbl(tbTot.Text), "#.##")
                UpdateData("s3SYSTEMVARS", "sVALUE", "sCOLNAME='TOTAV'", tbTotAv.Text)
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", ex.Message, "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub tvBom_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvBom.AfterSelect

    End Sub
    Private Sub btJHCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btJHCode.Click
        ' A new code is issued only when CanUserAccess allows this form and button for the current
        ' user. The code is then shown and placed on the clipboard.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim sNewCode As String = s3GBCode.GetNewCode(myDad)
            s3GBCode.cMsgBoxOK("Ok", "Your new unique code is - " & sNewCode & vbCrLf & "It has been copied to the clipboard", "New Code", False, True)
            Clipboard.Clear()
            Clipboard.SetText(sNewCode)
        End If
    End Sub
    ''' <summary>
    ''' Opens a maximised viewer that shows the same Image object, zoomed to fit.
    ''' </summary>
    Private Sub pbDrawing_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDrawing.DoubleClick
        Dim ivImage As New frmImageView
        ivImage.lTopBar.Text = lProductCode.Text
        ivImage.PictureBox2.Image = pbDrawing.Image
        ivImage.PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        ivImage.WindowState = FormWindowState.Maximized
        ivImage.Show()
    End Sub
    Private Sub pbDrawing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDrawing.Click

    End Sub
    Private Sub txtRouteDesc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub txtRouteDesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Searches stock descriptions of type code 9. It can narrow them by a code fragment, by X and
    ''' Y sizes, and by a material type id. For each result it lists the code, description, X/Y/Z
    ''' and four groove strings.
    ''' </summary>
    Private Sub bBOMCodeSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBOMCodeSearch.Click
        Cursor.Current = Cursors.WaitCursor
        lvBOMSearch.Items.Clear()
        Dim strSQL As String = ""
        Dim myRs As New Recordset
        Dim Groove1 As String = ""
        Dim Groove2 As String = ""
        Dim Groove3 As String = ""
        Dim Groove4 As String = ""

        Dim Groove1y As String = ""
        Dim Groove2y As String = ""
        Dim Groove3y As String = ""
        Dim Groove4y As String = ""

        Dim Groove1z As String = ""
        Dim Groove2z As String = ""
        Dim Groove3z As String = ""
        Dim Groove4z As String = ""
        Dim whstr As String = ""
        'look at the search
        Dim strSearch1 As String = ""
        Dim strSearch2 As String = ""
        Dim strSearch3 As String = ""
        If tbBOMCodeSearch.Text = "" Then
            whstr = "(s3STOCKTYPES.sTYPECODE=9) "
        Else
            ' Doubling single quotes keeps the typed fragment inside the LIKE literal.
            whstr = "(s3STOCKDESCRIPTION.sOURCODE LIKE '%" & tbBOMCodeSearch.Text.Replace("'", "''") & "%' AND s3STOCKTYPES.sTYPECODE=9) "
        End If

        ' Val parses with "." as the decimal point, and InvariantCulture writes it back the same
        ' way. For example, "12.5" stays 12.5 in the SQL. An empty box adds no size filter.
        If tbBOMX.Text = "" Then strSearch1 = "" Else strSearch1 = "AND (s3STOCKSTRUCTURE.sX=" & Val(tbBOMX.Text).ToString(CultureInfo.InvariantCulture) & ") "
        If tbBOMY.Text = "" Then strSearch2 = "" Else strSearch2 = "AND (s3STOCKSTRUCTURE.sY=" & Val(tbBOMY.Text).ToString(CultureInfo.InvariantCulture) & ") "
        ' A material type id of "0" means any material type.
        If lBOMMatTypeID.Text = "0" Then strSearch3 = "" Else strSearch3 = "AND s3STOCKSTRUCTURE.sMATERIALTYPE=" & lBOMMatTypeID.Text


        strSQL = "SELECT * FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
        strSQL = strSQL & " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
        strSQL = strSQL & "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID "
        strSQL = strSQL & "WHERE " & whstr & strSearch1 & strSearch2 & strSearch3
        strSQL = strSQL & " ORDER BY sX,sY ASC"
        myRs.Open(strSQL, myDad.myConnection, 1, -1)
        lblBOMSearchResults.Text = myRs.RecordCount.ToString & " found"
        If myRs.RecordCount > 0 Then

            myRs.MoveFirst()
            While myRs.EOF = False
                ' A groove with both x and y equal to 0 is shown blank. Otherwise it is shown as
                ' x, y and z joined by "x", so 10, 5, 3 appears as "10x5x3".
                If myRs.Fields("sGROOVE1x").Value = 0 And myRs.Fields("sGROOVE1y").Value = 0 Then
                    Groove1 = ""
                    Groove1y = ""
                    Groove1z = ""
                Else
                    Groove1 = s3GBCode.FixNull(myRs.Fields("sGROOVE1x").Value).ToString & "x"
                    Groove1y = s3GBCode.FixNull(myRs.Fields("sGROOVE1y").Value).ToString & "x"
                    Groove1z = s3GBCode.FixNull(myRs.Fields("sGROOVE1z").Value).ToString
                End If
                If myRs.Fields("sGROOVE2x").Value = 0 And myRs.Fields("sGROOVE2y").Value = 0 Then
                    Groove2 = ""
                    Groove2y = ""
                    Groove2z = ""
                Else
                    Groove2 = s3GBCode.FixNull(myRs.Fields("sGROOVE2x").Value).ToString & "x"
                    Groove2y = s3GBCode.FixNull(myRs.Fields("sGROOVE2y").Value).ToString & "x"
                    Groove2z = s3GBCode.FixNull(myRs.Fields("sGROOVE2z").Value).ToString
                End If

                If myRs.Fields("sGROOVE3x").Value = 0 And myRs.Fields("sGROOVE3y").Value = 0 Then
                    Groove3 = ""
                    Groove3y = ""
                    Groove3z = ""
                Else
                    Groove3 = s3GBCode.FixNull(myRs.Fields("sGROOVE3x").Value).ToString & "x"
                    Groove3y = s3GBCode.FixNull(myRs.Fields("sGROOVE3y").Value).ToString & "x"
                    Groove3z = s3GBCode.FixNull(myRs.Fields("sGROOVE3z").Value).ToString
                End If
                If myRs.Fields("sGROOVE4x").Value = 0 And myRs.Fields("sGROOVE4y").Value = 0 Then
                    Groove4 = ""
                    Groove4y = ""
                    Groove4z = ""
                Else
                    Groove4 = s3GBCode.FixNull(myRs.Fields("sGROOVE4x").Value).ToString & "x"
                    Groove4y = s3GBCode.FixNull(myRs.Fields("sGROOVE4y").Value).ToString & "x"
                    Groove4z = s3GBCode.FixNull(myRs.Fields("sGROOVE4z").Value).ToString
                End If
                Dim o As New ListViewItem(s3GBCode.FixNull(myRs.Fields("sOURCODE").Value))
                o.SubItems.Add(s3GBCode.FixNull(myRs.Fields("sDESCRIPTION").Value))
                o.SubItems.Add(s3GBCode.FixNullInt(myRs.Fields("sX").Value))
                o.SubItems.Add(s3GBCode.FixNullInt(myRs.Fields("sY").Value))
                o.SubItems.Add(s3GBCode.FixNullInt(myRs.Fields("sZ").Value))
                o.SubItems.Add(Groove1 & Groove1y & Groove1z)
                o.SubItems.Add(Groove2 & Groove2y & Groove2z)
                o.SubItems.Add(Groove3 & Groove3y & Groove3z)
                o.SubItems.Add(Groove4 & Groove4y & Groove4z)
                ' The sold-by option buttons are set for every row, so they end up showing the
                ' last row read.
                If myRs.Fields("sSOLDBY").Value.ToString = "L" Then rbLengths.Checked = True
                If myRs.Fields("sSOLDBY").Value.ToString = "A" Then rbArea.Checked = True
                If myRs.Fields("sSOLDBY").Value.ToString = "E" Then rbEach.Checked = True

                lvBOMSearch.Items.Add(o)
                myRs.MoveNext()
            End While
        End If
        myRs.Close()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub tbBOMCodeSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBOMCodeSearch.KeyDown
        ' Key value 13, Enter, runs the search.
        If e.KeyValue = 13 Then
            bBOMCodeSearch.PerformClick()
        End If
    End Sub
    Private Sub tbBOMCodeSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBOMCodeSearch.TextChanged

    End Sub
    ''' <summary>
    ''' Sorts the results by the clicked column through SortListView.
    ''' </summary>
    Private Sub lvBOMSearch_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvBOMSearch.ColumnClick
        Dim lv As System.Windows.Forms.ListView = lvBOMSearch
        s3GBCode.SortListView(lv, e.Column)
        lvBOMSearch = lv
    End Sub
    ''' <summary>
    ''' Copies the chosen code into tbAddCode, ready for the add-component button.
    ''' </summary>
    Private Sub lvBOMSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBOMSearch.DoubleClick
        If lvBOMSearch.SelectedItems.Count > 0 Then
            tbAddCode.Text = lvBOMSearch.SelectedItems.Item(0).SubItems(0).Text
        End If
    End Sub

    Private Sub lvBOMSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvBOMSearch.SelectedIndexChanged

    End Sub
End Class
