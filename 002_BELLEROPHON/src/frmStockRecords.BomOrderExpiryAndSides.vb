' Stock record screen logic for product-type lists, location-level removal, lookup-grid pickers,
' reordering of routing and bill-of-materials rows, expiry-date handling, edge and groove side
' types, and a costing run. Nearly every write is keyed by iStockSYSCODE, the current stock item,
' and goes through the ADODB or OleDb connection held by myDad. Reordering is a two-step flow:
' MoveListViewItem swaps row contents on screen, then Reorderlist or ReOrderBOM writes each row's
' new position back by its stored SYSID. The expiry controls share a "01-01-1900" edit value that
' stands for "no date", so the clear paths and the save handler depend on each other.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Fills the search combo and the checked list with every stock type description, sorted by
    ''' description. Both lists are cleared first, so calling it again does not duplicate entries. A
    ''' keyset cursor is opened because ADODB reports a usable RecordCount for it, which the
    ''' empty-table check relies on.
    ''' </summary>
    Private Sub PopSearchProdTypes()
        Dim rs As New ADODB.Recordset
        Dim strSQL As String = ""

        strSQL = "SELECT * FROM s3STOCKTYPES ORDER BY sTYPEDESC"
        rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        cboxSearchType.Items.Clear()
        clbProdTypes.Items.Clear()
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                cboxSearchType.Items.Add(rs.Fields("sTYPEDESC").Value)
                clbProdTypes.Items.Add(rs.Fields("sTYPEDESC").Value, CheckState.Unchecked)
                rs.MoveNext()
            Loop
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Runs only with a row selected. It reads the stored level for the location row whose SYSID is
    ''' shown in lrLOCSYSID. The row is deleted only when that level is 0 and the user confirms, and
    ''' then the levels view is refreshed. Any exception ends the handler without a message.
    ''' </summary>
    Private Sub btnDelLvlLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelLvlLoc.Click
        Dim iTmpID As Integer
        If lvRangeLevels.SelectedItems.Count <> 0 Then
            Try
                iTmpID = GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & lrLOCSYSID.Text, myDad)
                If iTmpID = 0 Then
                    If cMsgBox("Yes", "No", "Are you sure you want to Remove this location?", "Please Confirm") = 1 Then
                        DELETEData("s3STOCKLOCLEVEL", "SYSID=" & lrLOCSYSID.Text)
                        UpdateLevels(iStockSYSCODE)
                    End If
                Else
                    cMsgBoxOK("Ok", "You cannot Remove a Location until you have set the 'Level at Location' to 0.", "Remove Location")
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub rbArea_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbArea.CheckedChanged
    End Sub


    ''' <summary>
    ''' Runs only while SaveChanges is set. The lookup grid lists stock subtypes by code and returns
    ''' the chosen ID. A return of 0 means nothing was picked, so no update is made. Otherwise the
    ''' ID is written into the current stock item's description row.
    ''' </summary>
    Private Sub lType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lType.Click
        Dim iTemp As Long
        Dim strSQL As String

        If SaveChanges Then
            strSQL = "SELECT SYSSTOCKSUBTYPES AS ID, sCODE as Code, sDESC AS Description FROM agSTOCKSUBTYPES ORDER BY sCODE"
            iTemp = ShowLookupGrid(myDad, strSQL, lType, "Code", "ID", True)
            If iTemp <> 0 Then
                Try
                    UpdateData("s3STOCKDESCRIPTION", "SYSSTOCKSUBTYPES", "sSTOCKID =" & iStockSYSCODE.ToString, iTemp.ToString)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error Updating the Type.", "Error")
                End Try

            End If
        End If

    End Sub

    Private Sub rbPric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPric.CheckedChanged

    End Sub

    Private Sub btLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLinks.Click

    End Sub

    Private Sub tpRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpRoute.Click

    End Sub


    ''' <summary>
    ''' Wired to BtnDown. It moves the selected routing row down one place and then rewrites every
    ''' row's stored order from the new on-screen positions.
    ''' </summary>
    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDown.Click
        MoveListViewItem(lvRoutes, False)
        Reorderlist()
    End Sub

    Private Sub BtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click
        MoveListViewItem(lvRoutes, True)
        Reorderlist()
    End Sub

    ''' <summary>
    ''' The rows themselves stay where they are. Instead, the text of every subitem is swapped
    ''' between the selected row and its neighbour, and the neighbour is then selected so the moved
    ''' content keeps the selection. For example, moving index 2 up swaps all columns of rows 1 and
    ''' 2 and selects row 1. Moving the top row up, or the bottom row down, exits with nothing
    ''' changed. With no selection, SelectedItems(0) throws, and the error box is shown.
    ''' </summary>
    Private Sub MoveListViewItem(ByRef lv As System.Windows.Forms.ListView, ByVal moveUp As Boolean)
        Dim tmp As String
        Dim selndx As Integer
        Dim col As Integer
        Try
            With lv
                selndx = .SelectedItems(0).Index
                If moveUp Then
                    If selndx = 0 Then Exit Sub
                    For col = 0 To .Items(selndx).SubItems.Count - 1
                        tmp = .Items(selndx - 1).SubItems.Item(col).Text
                        .Items(selndx - 1).SubItems.Item(col).Text = .Items(selndx).SubItems.Item(col).Text
                        .Items(selndx).SubItems.Item(col).Text = tmp
                    Next
                    .Items(selndx - 1).Selected = True
                    .Refresh()
                    .Focus()
                Else
                    If selndx = .Items.Count - 1 Then Exit Sub
                    For col = 0 To .Items(selndx).SubItems.Count - 1
                        tmp = .Items(selndx + 1).SubItems.Item(col).Text
                        .Items(selndx + 1).SubItems.Item(col).Text = .Items(selndx).SubItems.Item(col).Text
                        .Items(selndx).SubItems.Item(col).Text = tmp
                    Next
                    .Items(selndx + 1).Selected = True
                    .Refresh()
                    .Focus()
                End If
            End With
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Changing Order of Item.", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the zero-based display position of every routing row into ORDER, keyed by the SYSID
    ''' held in subitem 4. A failure stops the loop and shows an error box, so the stored order
    ''' can end up only partly updated.
    ''' </summary>
    Sub Reorderlist()
        Dim intLoop As Integer = 0
        Dim rsCMD As New OleDb.OleDbCommand

        Dim strSQL As String
        For intLoop = 0 To lvRoutes.Items.Count - 1
            strSQL = "UPDATE s3STOCKROUTING SET [ORDER] = '" & intLoop.ToString & "'"
            strSQL = strSQL & " WHERE SYSID='" & lvRoutes.Items(intLoop).SubItems(4).Text & "'"
            rsCMD.CommandText = strSQL
            ' One command object is reused for every row, with only its text changing each pass.
            rsCMD.Connection = myDad.myOleConnection
            Try
                rsCMD.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Changing Order of Item.", "Error")
                Exit For
            End Try

        Next


    End Sub


    ''' <summary>
    ''' Moves the selected BOM row up and renumbers all rows. The position it moved to is captured
    ''' before ReOrderBOM and UpdateBom run, then reselected and scrolled into view afterwards.
    ''' </summary>
    Private Sub btnMoveBomUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveBomUp.Click
        Dim iNew As Short

        If lvBOM.SelectedItems.Count > 0 Then
            MoveListViewItem(lvBOM, True)
            iNew = lvBOM.SelectedItems(0).Index
            'renumber all
            ReOrderBOM()
            'Update database from listview
            UpdateBom(iStockSYSCODE)
            lvBOM.Items(iNew).Selected = True
            lvBOM.EnsureVisible(iNew)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the up handler. The captured index is the row below the original, or the same row
    ''' when the bottom row was already selected.
    ''' </summary>
    Private Sub btnMoveBomDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveBomDown.Click
        Dim iNew As Short

        If lvBOM.SelectedItems.Count > 0 Then
            MoveListViewItem(lvBOM, False)
            iNew = lvBOM.SelectedItems(0).Index
            'renumber all
            ReOrderBOM()
            'Update database from listview
            UpdateBom(iStockSYSCODE)
            lvBOM.Items(iNew).Selected = True
            lvBOM.EnsureVisible(iNew)
        End If
    End Sub

    ''' <summary>
    ''' Stores a one-based bCHILDORDER for each BOM row in list order, keyed by the unquoted SYSID
    ''' in subitem 3. For example, four rows become 1, 2, 3 and 4. There is no exception handling
    ''' here, so a failing update stops the loop and leaves earlier rows already renumbered.
    ''' </summary>
    Private Sub ReOrderBOM()
        Dim intLoop As Integer = 1
        Dim strSQL As String = ""
        Dim rsCMD As New OleDb.OleDbCommand
        For Each lvItem As ListViewItem In lvBOM.Items
            strSQL = "UPDATE s3BILLOFMATERIALS SET bCHILDORDER=" & intLoop.ToString
            strSQL = strSQL & " WHERE SYSID=" & lvItem.SubItems(3).Text
            rsCMD.CommandText = strSQL
            rsCMD.Connection = myDad.myOleConnection
            rsCMD.ExecuteScalar()
            intLoop = intLoop + 1
        Next
    End Sub

    ''' <summary>
    ''' Shows collection-set frequencies in their iORDER sequence. A nonzero chosen ID is written to
    ''' the current stock item; 0 leaves the record unchanged.
    ''' </summary>
    Private Sub btnLUCollSetFreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUCollSetFreq.Click
        Dim iTempID As Long
        iTempID = ShowLookupGrid(myDad, "SELECT SYSSTOCKCOLLSETFREQ AS ID, vNAME AS Frequency FROM agSTOCKCOLLSETFREQ ORDER BY iORDER", lCollSetFreq, "Frequency", "ID", True)
        If iTempID <> 0 Then
            UpdateData("s3STOCKDESCRIPTION", "SYSSTOCKCOLLSETFREQ", "sSTOCKID=" & iStockSYSCODE.ToString, iTempID.ToString)
        End If
    End Sub



    Private Sub cbE2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbE2.CheckedChanged

    End Sub


    Private Sub chkboxPostalItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxPostalItem.CheckedChanged

    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so only user clicks write. Setting Checked from
    ''' code does not raise Click. By the time Click fires, Checked already holds the new state,
    ''' which is stored as the quoted text True or False.
    ''' </summary>
    Private Sub chkboxPostalItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxPostalItem.Click
        UpdateData("s3STOCKSTRUCTURE", "sPOSTALITEM", "sSTOCKID=" & iStockSYSCODE.ToString, "'" & chkboxPostalItem.Checked.ToString & "'")
    End Sub

    Private Sub ExpiryDate_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ExpiryDate.ButtonClick

    End Sub

    Private Sub ExpiryDate_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ExpiryDate.ButtonPressed

    End Sub

    ''' <summary>
    ''' Saves a newly chosen expiry date while SaveChanges is set. The clear paths assign
    ''' "01-01-1900" as the no-date value, so this handler exits when it sees that value. Without
    ''' that exit, clearing would immediately write the placeholder back as a real date.
    ''' </summary>
    Private Sub ExpiryDate_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpiryDate.EditValueChanged

        If SaveChanges Then
            Dim rsCMD As New OleDbCommand
            Dim strSQL As String

            If ExpiryDate.EditValue = "01-01-1900" Then
                Exit Sub
            End If

            ' The date is written month-first with two-digit month and day and a four-digit year,
            ' as a quoted literal. The stock ID is also compared as quoted text.
            strSQL = " UPDATE s3STOCKDESCRIPTION SET sEXPIRYDATE = '" & Format(ExpiryDate.EditValue, "MM/dd/yyyy") & "' "
            strSQL = strSQL & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"

            Try
                rsCMD.CommandText = strSQL
                rsCMD.Connection = myDad.myOleConnection
                rsCMD.ExecuteScalar()
                UpdateUserMod()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Updating the Expiry Date.", "Error")
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Sets the no-date value first, which the save handler ignores, and then sets the stored
    ''' expiry to NULL. UpdateUserMod runs only when the update succeeds, and failures give no
    ''' message.
    ''' </summary>
    Private Sub expclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles expclear.Click

        Dim rsCMD As New OleDbCommand
        Dim strSQL As String

        ExpiryDate.EditValue = "01-01-1900"
        strSQL = " UPDATE s3STOCKDESCRIPTION SET sEXPIRYDATE = null "
        strSQL = strSQL & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"

        Try
            rsCMD.CommandText = strSQL
            rsCMD.Connection = myDad.myOleConnection
            rsCMD.ExecuteScalar()
            UpdateUserMod()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checking the box enables the date editor and clear button only when globEdit is true. A date
    ''' still showing the 1900 placeholder is replaced with the current time. Assigning DateTime
    ''' changes the edit value, so the save handler runs and stores it when SaveChanges is set.
    ''' Unchecking always disables and greys the controls, resets the placeholder and sets the
    ''' stored date to NULL.
    ''' </summary>
    Private Sub expChkBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles expChkBox.CheckedChanged
        Dim strSQL As String
        Dim iValue As Integer

        If expChkBox.Checked Then
            iValue = 1
            If globEdit = True Then
                ExpiryDate.Enabled = True
                expclear.Enabled = True
                ExpiryDate.ForeColor = System.Drawing.Color.Navy
                ExpiryDate.BackColor = System.Drawing.Color.Honeydew
                explbl.ForeColor = System.Drawing.Color.Navy
                If ExpiryDate.DateTime = CDate("01/01/1900") Then
                    ExpiryDate.DateTime = Now
                End If
            End If

        Else
            iValue = 0
            ExpiryDate.Enabled = False
            expclear.Enabled = False
            explbl.ForeColor = System.Drawing.Color.DimGray
            ExpiryDate.ForeColor = System.Drawing.Color.DimGray
            ExpiryDate.BackColor = System.Drawing.Color.MistyRose

            ExpiryDate.EditValue = "01-01-1900"

            'Update database to clear date
            Dim rsCMD As New OleDbCommand
            strSQL = " UPDATE s3STOCKDESCRIPTION SET sEXPIRYDATE = null "
            strSQL = strSQL & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"

            Try
                rsCMD.CommandText = strSQL
                rsCMD.Connection = myDad.myOleConnection
                rsCMD.ExecuteScalar()


            Catch ex As Exception
            End Try

        End If

        ' Runs on both branches, storing 1 or 0 as the use-expiry flag. When unchecking, the flag
        ' is written even if the NULL update above failed.
        UpdateData("s3STOCKDESCRIPTION", "sUSEEXPIRY", "sSTOCKID =" & iStockSYSCODE.ToString, iValue.ToString)

    End Sub


    Private Sub pDetailsHide_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pDetailsHide.Paint

    End Sub

    ''' <summary>
    ''' Builds every table and column name from strType. For example, EDGE reads ID, code and
    ''' description from agSTOCKEDGE, and with intSide 3 writes the picked ID into EDGE3TYPE of
    ''' s3STOCKSTRUCTURE. After the write, the code for the picked ID is read back and shown on the
    ''' clicked label. The read-back happens even if the write failed.
    ''' </summary>
    Private Sub UpdateSides(ByVal strType As String, ByVal intSide As Int16, ByVal sender As Object)
        Dim iTempID As Long
        Dim strSQL As String

        strSQL = "SELECT sSYSSTOCK" & strType & " AS ID, s" & strType & "CODE as Code, s" & strType & "DESCRIPTION AS Description" & " FROM agSTOCK" & strType & " ORDER BY s" & strType & "CODE"
        iTempID = ShowLookupGrid(myDad, strSQL, sender, "Code", "ID", True)

        If iTempID <> 0 Then

            'update database with new type id
            Try
                Dim rstCMD As New OleDbCommand
                Dim strSQLT As String
                strSQLT = " UPDATE s3STOCKSTRUCTURE SET " & strType & intSide.ToString & "TYPE = '" & iTempID.ToString & "'"
                strSQLT = strSQLT & " WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "' "

                rstCMD.Connection = myDad.myOleConnection
                rstCMD.CommandText = strSQLT
                rstCMD.ExecuteScalar()

            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Updating the Type.", "Error")
            End Try

            Dim rsCM As New OleDbCommand
            Dim strSQ As String

            strSQ = "SELECT s" & strType & "CODE FROM agSTOCK" & strType & " WHERE  sSYSSTOCK" & strType & " = '" & iTempID.ToString & "'"
            rsCM.Connection = myDad.myOleConnection
            rsCM.CommandText = strSQ
            Dim strT As String
            Try
                ' A failed lookup blanks the label rather than leaving the previous code.
                strT = rsCM.ExecuteScalar.ToString
            Catch ex As Exception
                strT = ""
            End Try


            ' Late-bound assignment, so sender must be a control with a Text property; the side
            ' labels are.
            sender.text = strT

        End If

    End Sub

    ''' <summary>
    ''' Decodes type and side from the label name, which must follow the lbl_TYPE_N pattern. For
    ''' example, "lbl_GROOVE_2" splits into lbl, GROOVE and 2, giving GROOVE side 2. Renaming a
    ''' label breaks this parsing.
    ''' </summary>
    Private Sub SideLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_EDGE_3.Click, lbl_EDGE_4.Click, lbl_EDGE_2.Click, lbl_EDGE_1.Click, lbl_GROOVE_4.Click, lbl_GROOVE_2.Click, lbl_GROOVE_1.Click, lbl_GROOVE_3.Click
        Dim strName As String = sender.name
        Dim NameSplitted() As String
        NameSplitted = Nothing
        NameSplitted = strName.Split("_")
        Dim strType As String
        Dim intUpdateSide As Int16

        strType = NameSplitted(1)
        intUpdateSide = Convert.ToInt16(NameSplitted(2))

        UpdateSides(strType, intUpdateSide, sender)
    End Sub

    ''' <summary>
    ''' Refreshes all eight side labels: EDGE and GROOVE, sides 1 to 4. Labels are found by the same
    ''' name pattern, searching nested containers. Each label must exist, since ControlArray(0) is
    ''' read without a check. A null, zero or unreadable type ID blanks the label. Otherwise the
    ''' matching code is looked up and shown, and every path fixes the label at 32 by 15.
    ''' </summary>
    Private Sub showsideLabels()
        Dim strType As String = ""
        Dim TypeID As Integer
        Dim strT As String
        Dim intCR As Int16 = 0
        Dim ControlArray() As Control
        Dim txtC As Control
        Dim Side As Int16

        intCR = 0

        For intCR = 0 To 1

            If intCR = 0 Then
                strType = "EDGE"
            ElseIf intCR = 1 Then
                strType = "GROOVE"
            End If

            Dim intSideCR As Int16 = 0

            For intSideCR = 0 To 3
                Side = intSideCR + 1
                ControlArray = Me.Controls.Find("lbl_" & strType & "_" & Side.ToString, True)
                txtC = ControlArray(0)
                txtC.Width = 32
                txtC.Height = 15

                Dim rsCM As New OleDbCommand
                Dim strSQ As String
                strSQ = "select " & strType & Side.ToString & "TYPE from s3stockstructure where sstockid = '" & iStockSYSCODE.ToString & "'"
                rsCM.Connection = myDad.myOleConnection
                rsCM.CommandText = strSQ

                Try
                    TypeID = FixNullInt(rsCM.ExecuteScalar)
                Catch ex As Exception
                    TypeID = 0
                End Try

                If TypeID <> 0 Then
                    Dim rsCMD As New OleDbCommand
                    Dim strSQL As String

                    strSQL = "SELECT s" & strType & "CODE FROM agSTOCK" & strType & " WHERE  sSYSSTOCK" & strType & " = '" & TypeID.ToString & "'"
                    rsCMD.Connection = myDad.myOleConnection
                    rsCMD.CommandText = strSQL
                    Try
                        strT = rsCMD.ExecuteScalar.ToString
                    Catch ex As Exception
                        strT = ""
                        txtC.Width = 32
                        txtC.Height = 15
                    End Try
                    txtC.Text = strT
                    txtC.Width = 32
                    txtC.Height = 15


                Else
                    txtC.Text = ""
                    txtC.Width = 32
                    txtC.Height = 15
                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' For each colour of stockID, sums a cost over the components returned by getMadeIN. If a
    ''' component's SMADEIN flag is true, the colour-specific made-in procedure is called with the
    ''' component and colour. Otherwise the range procedure is called with the component only.
    ''' costType selects Average, Best or Worst; any other value adds nothing, so the stored cost is
    ''' 0.
    ''' </summary>
    Public Sub getCosting2(ByVal stockID As String, ByVal costType As String)
        Dim rs As New ADODB.Recordset
        Dim lsTemp As System.Windows.Forms.ListBox
        Dim iLoop As Integer
        Dim rsCMD As New OleDbCommand
        Dim dblCost As Double = 0.0
        Dim strSQL As String = ""
        Dim dt As Date = Now
        lsTemp = getMadeIN(stockID)
        rsCMD.Connection = myDad.myOleConnection
        rs.ActiveConnection = myDad.myConnection
        rs.Open("SELECT * FROM S3STOCKCOLOURS WHERE SSTOCKID = " & stockID & " ORDER BY sCOLOURID")
        If Not rs.EOF Then
            rs.MoveFirst()
            Do While Not rs.EOF
                If rs.Fields("SCOLOURID").Value = "23382786" Then Beep()
                dblCost = 0.0
                For iLoop = 0 To lsTemp.Items.Count - 1
                    ' The UPDATE prefix is added on every component pass and completed below with
                    ' the running total. A colour with n components therefore gets n UPDATEs on
                    ' the same row with growing sums. For example, costs 4 and 6 produce 4 and
                    ' then 10, and the last statement holds the full sum. A colour with no
                    ' components gets no statement.
                    strSQL = strSQL & "UPDATE S3STOCKCOLOURS SET SCOST = '"
                    rsCMD.CommandText = "SELECT SMADEIN FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & lsTemp.Items(iLoop)
                    If FixNullBool(rsCMD.ExecuteScalar) = True Then
                        Select Case costType
                            Case "Average"
                                rsCMD.CommandText = "exec [agGETMADEINAVERAGE] " & lsTemp.Items(iLoop) & ", " & rs.Fields("SCOLOURID").Value
                                dblCost += FixNullDbl(rsCMD.ExecuteScalar)
                            Case "Best"
                                rsCMD.CommandText = "exec [agGETMADEINBEST] " & lsTemp.Items(iLoop) & ", " & rs.Fields("SCOLOURID").Value
                                dblCost += FixNullDbl(rsCMD.ExecuteScalar)
                            Case "Worst"
                                rsCMD.CommandText = "exec [agGETMADEINWORST] " & lsTemp.Items(iLoop) & ", " & rs.Fields("SCOLOURID").Value
                                dblCost += FixNullDbl(rsCMD.ExecuteScalar)
                        End Select
                    Else
                        Select Case costType
                            Case "Average"
                                rsCMD.CommandText = "exec [agGETRANGEAVERAGE] " & lsTemp.Items(iLoop)
                                dblCost += FixNullDbl(rsCMD.ExecuteScalar)
                            Case "Best"
                                rsCMD.CommandText = "exec [agGETRANGEBEST] " & lsTemp.Items(iLoop)
                                dblCost += FixNullDbl(rsCMD.ExecuteScalar)
                            Case "Worst"
                                rsCMD.CommandText = "exec [agGETRANGEWORST] " & lsTemp.Items(iLoop)
                                dblCost += FixNullDbl(rsCMD.ExecuteScalar)
                        End Select
                    End If
                    strSQL = strSQL & dblCost & "', SCOSTTYPE = '" & costType & "' WHERE SCOLOURID = " & rs.Fields("SCOLOURID").Value & " AND SSTOCKID = " & stockID & ";"


                Next

                rs.MoveNext()
            Loop
        End If


        ' All statements run as one batch. The string stays empty when there are no colours or no
        ' components, so nothing runs and the label keeps its old text. The label changes only
        ' after the batch succeeds, and failures are silent.
        If strSQL <> "" Then
            rsCMD.CommandText = strSQL
            Try
                rsCMD.ExecuteScalar()
                LabelControl1.Text = "Last costing run: " & costType

            Catch ex As Exception

            End Try
        End If
        rs.Close()

    End Sub
End Class
