' Runs the stock take screen: it lists stock for a location (and optionally a colour), publishes
' that list as a saved take, reloads a saved take by name and date, records counted quantities row
' by row, and then applies the counts to live stock levels or reverses them. Every step reads and
' writes the grid dgvStockList, and the handlers read its cells by fixed column index, so the
' column order the stored procedures return must match those indexes. All database work goes
' through the connections held by myDad: OLE DB commands through ExecScalar, and ADODB recordsets
' for the pick lists. The usual order is list, publish, load, enter actuals, then update (or roll
' back). Printed count sheets open as report tabs.
Imports System.Data
Imports System.Data.OleDb

Imports System
Imports System.Web.Services
Imports ADODB
Imports System.Configuration

Public Class frmStockTake
    ''' <summary>
    ''' Supplies both database connections, the user id and name, and the context passed to every
    ''' shared helper, so it must be set before frmStart or any button is used.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only used when the form is disposed, to clear its bmytake flag.
    ''' </summary>
    Public myMum As frmBellerophon

    ''' <summary>
    ''' Set to the stored take date when a saved take is picked in tbLoadName.
    ''' </summary>
    Public selDate As String
    'to keep track of formmed displayed once
    Public ID As String
    ''' <summary>
    ''' Set after a manual adjustment so that the next CellEnter puts focus back into tbAdj;
    ''' CellEnter clears it again, so it acts once.
    ''' </summary>
    Private bMove As Boolean = False

    ''' <summary>
    ''' Paints a diagonal gradient from white to the colour built from stdCRed, stdCGreen and
    ''' stdCBlue, and disposes the brush after each paint. On Error Resume Next means a failure here
    ''' skips the fill without an error.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim b1 As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, System.Drawing.Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(b1, ClientRectangle)
        b1.Dispose()
    End Sub
    'form instanciated on the go
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing the parent flag does not stop the
    ''' form from being removed from the screen list.
    ''' </summary>
    Private Sub frmStockTake_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bmytake = False
        Catch ex As Exception

        End Try
        Try
            'remove form from the form list
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stamps lbDate with the current time and keeps the DateTime in its Tag. Publishing later uses
    ''' that Tag as the take date, so the date is when the form was set up, not when the take is
    ''' published.
    ''' </summary>
    Private Sub UpdateDropdowns()
        lbDate.Text = Format(Now, "dd MMMM yyyy")
        lbDate.Tag = Now
        cbTakeType.Items.Clear()
        cbLocations.Items.Clear()
        ' "%" is offered as a location choice and is passed to the listing procedure unchanged,
        ' like any other location.
        cbLocations.Items.Add("%")
        ' Fills the locations with the distinct BASE values from s3STOCKLOCATIONS, in alphabetical
        ' order.
        cbLocations.Items.AddRange(s3GBCode.ComboBoxItems("SELECT BASE from s3STOCKLOCATIONS group by BASE ORDER by BASE", "BASE", myDad))
        cbColours.Items.AddRange(s3GBCode.ComboBoxItems("SELECT cNAME from s3COLOURS ORDER by cNAME", "cNAME", myDad))

        cbTakeType.Items.Add("%")
        cbTakeType.Items.Add("Stock")
        cbTakeType.Items.Add("Work In Progress")
        cbTakeType.Items.Add("Finished Goods")


    End Sub

    ''' <summary>
    ''' Must be called after myDad is assigned, because UpdateDropdowns queries through myDad.
    ''' </summary>
    Public Sub frmStart()
        'sets up the form
        UpdateDropdowns()

        ' With DropDownList the take name can only be chosen from the items that the DropDown
        ' handler loads, so typed names cannot reach btLoad.
        tbLoadName.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub

    ''' <summary>
    ''' Lists stock for the chosen location into the grid, choosing the colour-filtered procedure
    ''' only when a colour is entered. The new DataTable is named after the take name typed in
    ''' tbName.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btList.Click

        ' All three fields must be filled, although only the location is sent to the query below.
        If tbName.Text = "" Or cbTakeType.Text = "" Or cbLocations.Text = "" Then
            cMsgBoxOK("Ok", "Please fill in required data", "Error ST001", True, True)
            Exit Sub
        End If
        btList.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Dim strSQL As String
        ' A fresh value from GetNewSeed is passed as the last parameter on every listing.
        Dim lSeed As Long = GetNewSeed(myDad)
        Dim myAdapter As OleDbDataAdapter
        Dim myData As DataTable

        strSQL = ""
        If Trim(cbColours.Text) = "" Then
            strSQL = "EXEC s3GETSTOCKTAKE ?, ?"
        Else
            strSQL = "EXEC s3GETSTOCKTAKECOLOUR ?, ?, ?"
        End If

        myAdapter = New OleDbDataAdapter(strSQL, myDad.myOleConnection)
        ' OLE DB parameters are positional, so they are added in ? order: location, then colour if
        ' present, then the seed. With a blank colour the call is s3GETSTOCKTAKE with location and
        ' seed.
        myAdapter.SelectCommand.Parameters.AddWithValue("?", cbLocations.Text)
        If Trim(cbColours.Text) <> "" Then myAdapter.SelectCommand.Parameters.AddWithValue("?", cbColours.Text)
        myAdapter.SelectCommand.Parameters.AddWithValue("?", lSeed)
        myData = New DataTable(tbName.Text)
        myAdapter.Fill(myData)
        dgvStockList.DataSource = myData
        Cursor.Current = Cursors.Default

        btList.Enabled = True
    End Sub

    Private Sub frmStockTake_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub btSheets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSheets.Click
        If tbLoadName.Text = "" Or dtLoadDate.Text = "" Then
            cMsgBoxOK("Ok", "Please fill in required data", "Error ST001", True, True)
            Exit Sub
        End If

        tcStockTake.TabPages.Add(tbLoadName.Text, tbLoadName.Text)

        Dim myReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myViewer As New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        myViewer.DisplayToolbar = True
        myViewer.DisplayGroupTree = False
        myViewer.ShowCloseButton = False

        myViewer.ShowGroupTreeButton = False
        myViewer.ShowRefreshButton = False
        myViewer.ShowExportButton = False
        myViewer.ShowCloseButton = False

        'Set up the parameter fields at run time
        Dim prmThisName As New CrystalDecisions.Shared.ParameterField()
        Dim prmThisDate As New CrystalDecisions.Shared.ParameterField()

        Dim paramFields As New CrystalDecisions.Shared.ParameterFields()

        Dim myDiscreteVal, myDiscreteVal2 As New CrystalDecisions.Shared.ParameterDiscreteValue()

        prmThisName.Name = "@MYNAME"

        myDiscreteVal.Value = tbLoadName.Text
        prmThisName.CurrentValues.Add(myDiscreteVal)
        paramFields.Add(prmThisName)

        prmThisDate.Name = "@MYDATE"

        ' The time is dropped, so any time of day on the picker gives the same midnight value.
        myDiscreteVal2.Value = Format(dtLoadDate.Value, "yyyy-MM-dd 00:00:00")
        prmThisDate.CurrentValues.Add(myDiscreteVal2)
        paramFields.Add(prmThisDate)

        myViewer.ParameterFieldInfo = paramFields

        myReport = GetReport("STOCKTAKE2", myDad)
        myReport.Refresh()

        myViewer.ReportSource = myReport
        myViewer.Dock = DockStyle.Fill
        myViewer.Zoom(2)

        ' TabPages.Add appends, so the last tab is the one created above; the viewer goes there
        ' and that tab is selected.
        tcStockTake.TabPages(tcStockTake.TabPages.Count - 1).Controls.Add(myViewer)
        tcStockTake.SelectedTab = tcStockTake.TabPages(tcStockTake.TabPages.Count - 1)

    End Sub

    ''' <summary>
    ''' Closes report tabs on double-click. The first two tabs can never be closed this way, because
    ''' only an index above 1 is disposed.
    ''' </summary>
    Private Sub tcStockTake_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcStockTake.DoubleClick
        If tcStockTake.SelectedIndex > 1 Then
            tcStockTake.SelectedTab.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Saves the listed rows as a new take: one header row in s3STOCKTAKE, then one
    ''' s3STOCKTAKEDETAIL row per grid row with sACTUAL left null until bAdj fills it in. It needs a
    ''' confirmation first, and refuses an empty grid.
    ''' </summary>
    Private Sub bPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPublish.Click
        Dim strSQL As String
        If dgvStockList.Rows.Count > 0 Then ' There is data

            If cMsgBox("Yes", "No", "Continue to publish stock take?", "Publish Stock Take", False, False) = 1 Then

                'They would like to so ....

                If tbName.Text = "" Or cbTakeType.Text = "" Or cbLocations.Text = "" Or dgvStockList.Rows.Count < 1 Then
                    cMsgBoxOK("Ok", "Please fill in required data", "Error ST002", True, True)
                    Exit Sub
                End If
                Cursor.Current = Cursors.WaitCursor
                bPublish.Enabled = False
                ' Column 14 of the first row is used as the header SYSID and as the sTAKEID of
                ' every detail row, so all rows are taken to belong to that one take.
                Dim sFullID As String = dgvStockList.Rows(0).Cells(14).Value.ToString

                strSQL = "INSERT INTO s3STOCKTAKE (SYSID,sTAKENAME,sTAKEDATE,sUSERID) " & _
                           "values (?,?,?,?)"
                Dim myCommand As New OleDbCommand()
                myCommand.Connection = myDad.myOleConnection
                ' A failed header insert is ignored so that the detail rows are still written when
                ' the header already exists.
                Try
                    ' The take date is written as MM/dd/yyyy from lbDate.Tag, so it carries the
                    ' date without the time.
                    ExecScalar(myCommand, strSQL, sFullID, tbName.Text, Format(CDate(lbDate.Tag), "MM/dd/yyyy"), myDad.UserId)
                Catch ex As Exception ' already there
                End Try
                Try
                    ' The bar's maximum is the row count, and the value is raised before it is
                    ' set, so it reaches the maximum on the last row.
                    pbPub.Maximum = dgvStockList.Rows.Count
                    Dim intValue As Long = 0
                    Dim lSysid As Long
                    Dim sItemID As Long
                    Dim lToDate As Long
                    Dim dgvItem As DataGridViewRow
                    For Each dgvItem In dgvStockList.Rows
                        intValue += 1
                        pbPub.Value = intValue
                        ' Each detail row gets its own new SYSID from GetNewSeed.
                        lToDate = GetNewSeed(myDad)
                        sItemID = CLng(dgvItem.Cells(11).Value.ToString)
                        ' The value for sITEMSYSID comes from column 12, then column 13 if 12 is
                        ' null, and is -1 when both are null.
                        If dgvItem.Cells(12).Value Is DBNull.Value Then
                            If dgvItem.Cells(13).Value Is DBNull.Value Then
                                lSysid = -1
                            Else
                                lSysid = CLng(dgvItem.Cells(13).Value)
                            End If
                        Else
                            lSysid = CLng(dgvItem.Cells(12).Value)
                        End If
                        Dim lExp As Long = CLng(dgvItem.Cells(9).Value)


                        strSQL = "INSERT INTO s3STOCKTAKEDETAIL (SYSID,sTAKEID,sLOCATION,sITEMSYSID,sEXPECTED,sACTUAL) VALUES (?,?,?,?,?,null)"
                        ' Values bind in order: new seed to SYSID, sFullID to sTAKEID, column 11
                        ' to sLOCATION, the column 12/13 value to sITEMSYSID, and column 9 to
                        ' sEXPECTED.
                        ExecScalar(myCommand, strSQL, lToDate, sFullID, sItemID, lSysid, lExp)

                    Next
                    ' The grid is cleared only on success, so the same rows cannot be published
                    ' twice by pressing again. After an error the rows stay and the button is
                    ' re-enabled.
                    dgvStockList.DataSource = Nothing 'empty it
                    cMsgBoxOK("OK", "Successfully published stock take", "Publish Stock Take", False, True)
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error on publish stock take, ER 08X3865383", "Publish Stock Take", True, True)
                    bPublish.Enabled = True
                End Try
                Cursor.Current = Cursors.Default
                bPublish.Enabled = True
            End If
        Else
            cMsgBoxOK("OK", "Cannot publish as there was no information returned.", "No Data", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Reloads a saved take by name and date through s3RETURNSTOCKTAKE1. The date is passed as
    ''' MM/dd/yyyy, and the table is named from tbName, not from the loaded name. The update,
    ''' rollback and adjust handlers then work on this grid.
    ''' </summary>
    Private Sub btLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btLoad.Click

        If tbLoadName.Text = "" Then
            cMsgBoxOK("Ok", "Please fill in stock take name to load", "Error ST003", True, True)
            Exit Sub
        End If
        Dim myAdapter As OleDbDataAdapter
        Dim myData As DataTable
        Dim strSQL As String

        strSQL = "EXEC s3RETURNSTOCKTAKE1 ?, ?"
        myAdapter = New OleDbDataAdapter(strSQL, myDad.myOleConnection)
        myAdapter.SelectCommand.Parameters.AddWithValue("?", tbLoadName.Text)
        myAdapter.SelectCommand.Parameters.AddWithValue("?", Format(dtLoadDate.Value, "MM/dd/yyyy"))
        myData = New DataTable(tbName.Text)
        myAdapter.Fill(myData)
        dgvStockList.DataSource = myData

    End Sub
    ''' <summary>
    ''' Refills the name list each time it drops down, with every take dated from dtFromDate to
    ''' dtLoadDate inclusive, newest first. Any failure leaves the list empty.
    ''' </summary>
    Private Sub tbLoadName_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLoadName.DropDown
        tbLoadName.Items.Clear()
        Dim rsRecordset As New Recordset
        rsRecordset.ActiveConnection = myDad.myConnection
        Try
            ' The two picker dates are placed in the SQL text as quoted MM/dd/yyyy strings.
            rsRecordset.Open("SELECT sTAKENAME from s3STOCKTAKE WHERE sTAKEDATE between '" & Format(dtFromDate.Value, "MM/dd/yyyy") & "' and '" & Format(dtLoadDate.Value, "MM/dd/yyyy") & "' ORDER BY sTakeDate DESC")

            rsRecordset.MoveFirst()
            While Not rsRecordset.EOF
                tbLoadName.Items.Add(rsRecordset.Fields("sTAKENAME").Value.ToString())
                rsRecordset.MoveNext()
            End While
            rsRecordset.Close()
        Catch myException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when s3RANGES has at least one row with the given SYSID, by counting matches.
    ''' </summary>
    Private Function IsBoughtIn(ByVal sysid As String) As Boolean
        Dim strSQL As String
        Dim myCommand As New OleDbCommand()
        Dim RecordsAffected As Short
        Dim boolReturn As Boolean = False

        strSQL = "SELECT count(SYSID) from s3RANGES WHERE SYSID=?"
        myCommand.Connection = myDad.myOleConnection
        RecordsAffected = ExecScalar(myCommand, strSQL, sysid)
        If RecordsAffected > 0 Then
            boolReturn = True
        End If
        Return boolReturn
    End Function


    ''' <summary>
    ''' Maps a costing SYSID to its sRANGEID and returns it as text, for example 42 becomes "42".
    ''' With no matching row, ExecuteScalar returns Nothing, which converts to 0, so the result is
    ''' "0".
    ''' </summary>
    Private Function getRangeID(ByVal sSTOCKRANGECOSTID As String) As String

        Dim myCommand As New OleDbCommand()
        myCommand.Connection = myDad.myOleConnection
        Dim iRangeID As Double = ExecScalar(myCommand, "SELECT sRANGEID from s3STOCKRANGECOSTING WHERE SYSID=?", sSTOCKRANGECOSTID)
        Return iRangeID.ToString
    End Function

    ''' <summary>
    ''' Reuses one command for many statements. Parameters are cleared on each call so values from
    ''' the previous statement never carry over, then added in the order of the ? markers. It
    ''' returns the first column of the first row, which INSERT and UPDATE callers ignore.
    ''' </summary>
    Private Function ExecScalar(ByVal myCommand As OleDbCommand, ByVal strSQL As String, ByVal ParamArray values() As Object) As Object
        myCommand.CommandText = strSQL
        myCommand.Parameters.Clear()
        For Each value As Object In values
            myCommand.Parameters.AddWithValue("?", value)
        Next
        Return myCommand.ExecuteScalar()
    End Function

    ''' <summary>
    ''' Applies the counted quantities to live stock. The id of the 'STOCK TAKE' transaction type is
    ''' fetched before the confirmation prompt, and only rows with an actual count in column 7 are
    ''' touched.
    ''' </summary>
    Private Sub btUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdate.Click
        Dim rsRecordset As New Recordset
        Dim strSQL As String
        Dim myCommand As New OleDbCommand()
        rsRecordset.ActiveConnection = myDad.myConnection
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'STOCK TAKE'"

        Dim iLogType As Long = myCommand.ExecuteScalar()

        If cMsgBox("Yes", "No", "Are you sure this will reset stock levels for these items", "UPDATE LIVE STOCK?", False, False) = 1 Then ' ok for update
            pbPub.Maximum = dgvStockList.Rows.Count
            Dim intValue As Short = 0
            Dim sLoc As String = ""
            ' now to run through the results (the dataview) and set the item counted to be the levels in lolc and live
            Try
                ' Columns read: 6 is expected, 7 is counted, 9 is the location name, 10 is the
                ' level key, 11 is the type and 12 is the item id.
                For Each dgvItem As DataGridViewRow In dgvStockList.Rows
                    intValue = intValue + 1
                    pbPub.Value = intValue
                    Dim slocID As String = dgvItem.Cells(10).Value.ToString()
                    Dim sItemID As String = dgvItem.Cells(12).Value.ToString()
                    Dim sLocName As String = dgvItem.Cells(9).Value.ToString()
                    Dim iLevel As Integer = dgvItem.Cells(6).Value
                    ' Rows with no actual count are skipped entirely, so uncounted items keep
                    ' their live levels.
                    If dgvItem.Cells(7).Value Is DBNull.Value Then
                    Else
                        Dim iCounted As Integer = dgvItem.Cells(7).Value
                        ' The move is counted minus expected. For example, expected 10 and counted
                        ' 7 gives -3.
                        Dim iToMove As Integer = iCounted - iLevel
                        Dim strTable As String
                        Dim strRealField As String

                        ' For type "B" the range level table is updated, and the key in column 10
                        ' is first converted to a range id through getRangeID. All other rows
                        ' update the colour level table.
                        If dgvItem.Cells(11).Value.ToString = "B" Then
                            strTable = "s3STOCKRANGELEVELS"
                            strRealField = "sRANGEID"
                            slocID = getRangeID(slocID)
                        Else
                            strTable = "s3STOCKLEVELS"
                            strRealField = "sCOLOURID"

                        End If
                        ' Rows whose item id is "-1" are skipped. Both branches below run the same
                        ' SQL and differ only in the sLoc marker shown if an error occurs.
                        If sItemID <> "-1" Then
                            If iLevel > 0 Then
                                sLoc = "Error: Est >0 "
                                ' ISNULL makes the sum 0 when the item has no location rows. The
                                ' subquery's two ? markers come before the WHERE clause's two, so
                                ' item and key are passed twice.
                                Dim strAdd As String = " (SELECT  ISNULL(sum(sNOATLOCATION),0) from s3STOCKLOCLEVEL WHERE sSTOCKID=? AND scolourid=?) "
                                strSQL = "UPDATE " & strTable & " set sCURRENT= " & strAdd & " WHERE sSTOCKID=? AND " & strRealField & "=?"
                                ' First resets the live level to the sum of the item's location
                                ' levels. Then the location level is set to the count and the move
                                ' is added. With one location at 10, counted 7: sCURRENT becomes
                                ' 10, the location becomes 7, and sCURRENT becomes 10 + (-3) = 7.
                                ExecScalar(myCommand, strSQL, sItemID, slocID, sItemID, slocID)


                                ' now to update lolc level
                                strSQL = "UPDATE s3STOCKLOCLEVEL set sNOATLOCATION=? WHERE sSTOCKID=? AND sCOLOURID=? AND sLOCATIONID=?"
                                ExecScalar(myCommand, strSQL, iCounted, sItemID, slocID, sLocName)
                                ' now to update live lc

                                strSQL = "UPDATE " & strTable & " set sCURRENT=sCURRENT+ ? WHERE sSTOCKID=? AND " & strRealField & "=?"

                                ExecScalar(myCommand, strSQL, iToMove, sItemID, slocID)

                                ' Only range ("B") rows write a transaction log entry; colour rows
                                ' change levels without one.
                                If strRealField = "sRANGEID" Then
                                    Dim lNewLevel As Long
                                    Dim lActualLevel As Long
                                    Dim lPrevLevel As Long
                                    Dim lJournalNumber As Long = 0
                                    Dim intLot As Long = 0
                                    Dim bBackOrder As Long = 0
                                    Dim lForward As Long = 0
                                    Dim lSubs As Long = 0
                                    Dim sREFID As Long = 0
                                    lPrevLevel = iToMove
                                    lActualLevel = CLng(dgvItem.Cells(6).Value)
                                    ' With expected 10 and counted 7 (a move of -3), this logs
                                    ' 10 before, 7 after and a move of -3.
                                    lNewLevel = lActualLevel + lPrevLevel
                                    ' first make the record of his new level!!!

                                    logTransaction(sItemID, slocID, iLogType, myDad, myDad.UserName, lActualLevel, lNewLevel, lJournalNumber, intLot, bBackOrder, lForward, lSubs, sREFID, lPrevLevel, "")
                                End If
                            Else
                                ' Same steps as the branch above, with a different marker so the
                                ' error message shows which branch failed.
                                sLoc = "Error: Est Else "
                                Dim strAdd As String = " (SELECT ISNULL(sum(sNOATLOCATION),0) from s3STOCKLOCLEVEL WHERE sSTOCKID=? AND scolourid=?) "
                                strSQL = "UPDATE " & strTable & " set sCURRENT= " & strAdd & " WHERE sSTOCKID=? AND " & strRealField & "=?"
                                ExecScalar(myCommand, strSQL, sItemID, slocID, sItemID, slocID)

                                ' now to update lolc level
                                strSQL = "UPDATE s3STOCKLOCLEVEL set sNOATLOCATION=? WHERE sSTOCKID=? AND sCOLOURID=? AND sLOCATIONID=?"
                                ExecScalar(myCommand, strSQL, iCounted, sItemID, slocID, sLocName)
                                ' now to update live lc

                                strSQL = "UPDATE " & strTable & " set sCURRENT=sCURRENT+ ? WHERE sSTOCKID=? AND " & strRealField & "=?"

                                ExecScalar(myCommand, strSQL, iToMove, sItemID, slocID)

                                If strRealField = "sRANGEID" Then
                                    Dim lNewLevel As Long
                                    Dim lActualLevel As Long
                                    Dim lPrevLevel As Long
                                    Dim lJournalNumber As Long = 0
                                    Dim intLot As Long = 0
                                    Dim bBackOrder As Long = 0
                                    Dim lForward As Long = 0
                                    Dim lSubs As Long = 0
                                    Dim sREFID As Long = 0
                                    lPrevLevel = iToMove
                                    lActualLevel = CLng(dgvItem.Cells(6).Value)
                                    lNewLevel = lActualLevel + lPrevLevel
                                    ' first make the record of his new level!!!
                                    logTransaction(sItemID, slocID, iLogType, myDad, myDad.UserName, lActualLevel, lNewLevel, lJournalNumber, intLot, bBackOrder, lForward, lSubs, sREFID, lPrevLevel, "")
                                End If
                            End If
                        End If
                    End If
                Next
                cMsgBoxOK("Ok", "Successfully updated live stock", "Updated Live Stock", False, True)
            Catch ex As Exception
                ' The error text starts with the sLoc marker, showing which branch was running
                ' when the exception occurred.
                cMsgBoxBig("Ok", "Close", "Error on Update: " & sLoc & ex.ToString, "Error Setting Live Levels")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Reverses a stock take update using the same grid rows and the same row rules. It puts each
    ''' location back to the expected level and subtracts the move from the live level. It does not
    ''' first resync the live level from location totals.
    ''' </summary>
    Private Sub btRollBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRollBack.Click
        Dim rsRecordset As New Recordset
        Dim strSQL As String
        Dim myCommand As New OleDbCommand()
        rsRecordset.ActiveConnection = myDad.myConnection
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'STOCK TAKE'"

        Dim iLogType As Long = myCommand.ExecuteScalar()

        If cMsgBox("Yes", "No", "Are you sure this will rollback stock levels for this stock take", "ROLLBACK LIVE STOCK?", False, False) = 1 Then ' ok for update
            pbPub.Maximum = dgvStockList.Rows.Count
            Dim intValue As Short = 0
            ' now to run through the results (the dataview) and set the item counted to be the levels in lolc and live
            Try
                For Each dgvItem As DataGridViewRow In dgvStockList.Rows
                    intValue = intValue + 1
                    pbPub.Value = intValue
                    Dim slocID As String = dgvItem.Cells(10).Value.ToString()
                    Dim sItemID As String = dgvItem.Cells(12).Value.ToString()
                    Dim sLocName As String = dgvItem.Cells(9).Value.ToString()
                    ' Column 6 holds the expected level, which becomes the location level again.
                    Dim iLevel As Integer = dgvItem.Cells(6).Value
                    If dgvItem.Cells(7).Value Is DBNull.Value Then
                    Else
                        Dim iCounted As Integer = dgvItem.Cells(7).Value
                        Dim iToMove As Integer = iCounted - iLevel
                        Dim strTable As String
                        Dim strRealField As String

                        If dgvItem.Cells(11).Value.ToString = "B" Then
                            strTable = "s3STOCKRANGELEVELS"
                            strRealField = "sRANGEID"
                            slocID = getRangeID(slocID)
                        Else
                            strTable = "s3STOCKLEVELS"
                            strRealField = "sCOLOURID"

                        End If
                        If sItemID <> "-1" Then
                            ' now to update lolc level
                            strSQL = "UPDATE s3STOCKLOCLEVEL set sNOATLOCATION=? WHERE sSTOCKID=? AND sCOLOURID=? AND sLOCATIONID=?"
                            ' The location level is set back to the expected value from column 6,
                            ' not to the counted value.
                            ExecScalar(myCommand, strSQL, iLevel, sItemID, slocID, sLocName)
                            ' now to update live lc

                            strSQL = "UPDATE " & strTable & " set sCURRENT=sCURRENT- ? WHERE sSTOCKID=? AND " & strRealField & "=?"

                            ' Subtracting the move undoes the earlier addition. A move of -3
                            ' raises sCURRENT by 3.
                            ExecScalar(myCommand, strSQL, iToMove, sItemID, slocID)

                            If strRealField = "sRANGEID" Then
                                Dim lNewLevel As Long
                                Dim lActualLevel As Long
                                Dim lPrevLevel As Long
                                Dim lJournalNumber As Long = 0
                                Dim intLot As Long = 0
                                Dim bBackOrder As Long = 0
                                Dim lForward As Long = 0
                                Dim lSubs As Long = 0
                                Dim sREFID As Long = 0
                                lPrevLevel = iToMove
                                lActualLevel = CLng(dgvItem.Cells(7).Value)
                                ' With counted 7 and a move of -3, this logs 7 before, 10 after
                                ' and a move of +3.
                                lNewLevel = lActualLevel - lPrevLevel
                                ' first make the record of his new level!!!
                                logTransaction(sItemID, slocID, iLogType, myDad, myDad.UserName, lActualLevel, lNewLevel, lJournalNumber, intLot, bBackOrder, lForward, lSubs, sREFID, -lPrevLevel, "")
                            End If
                        End If
                    End If
                Next
                cMsgBoxOK("Ok", "Successfully updated live stock", "Updated Live Stock", False, True)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error on Update: " & ex.ToString, "Error Setting Live Levels", True, True)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Saves the manual count typed in tbAdj to the detail row whose SYSID CellEnter put in
    ''' tbAdj.Tag, stamping the user and time. An empty Tag means no actual cell is selected, so
    ''' nothing is written.
    ''' </summary>
    Private Sub bAdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdj.Click
        If tbAdj.Tag = "" Or tbAdj.Text = "" Then
            cMsgBoxOK("Ok", "Select a valid actual field and enter a manual adjustment", "Error Adjusting", True, True)
            Exit Sub
        End If
        Dim strSQL As String
        Dim myCommand As New OleDbCommand()

        myCommand.Connection = myDad.myOleConnection
        strSQL = "UPDATE s3STOCKTAKEDETAIL SET sACTUAL= ?,"
        strSQL = strSQL & "sUSERMOD=?,"
        strSQL = strSQL & "sDATEMOD=?"
        strSQL = strSQL & " WHERE SYSID=?"

        ' The count goes through Val, so non-numeric text is stored as 0. The modified time is
        ' written as MM/dd/yyyy HH:mm.
        ExecScalar(myCommand, strSQL, Val(tbAdj.Text), myDad.UserId, Format(Now, "MM/dd/yyyy HH:mm"), tbAdj.Tag.ToString)
        Try
            'Except th Actual it is done by the actual-expected
            Dim iRowIndex As Integer = dgvStockList.CurrentCell.RowIndex
            ' Updates the grid without reloading it: column 7 gets the new count, and column 8
            ' gets count minus expected. For example, expected 10 and typed 7 shows -3.
            dgvStockList.Rows(iRowIndex).Cells(7).Value = tbAdj.Text
            dgvStockList.Rows(iRowIndex).Cells(8).Value = Val(tbAdj.Text) - Val(dgvStockList.Rows(iRowIndex).Cells(6).Value)
        Catch ex As Exception

        End Try

        tbAdj.Text = ""
        tbAdj.Tag = ""

        Try
            dgvStockList.Focus()
            ' Moves to the same column on the next row. Setting bMove makes the next CellEnter put
            ' focus back in tbAdj, so a count can be entered and confirmed with Enter on one row
            ' after another.
            SendKeys.Send("{DOWN}")
        Catch ex As Exception
        End Try
        bMove = True

    End Sub
    Private Sub dgvStockList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockList.CellClick

    End Sub

    ''' <summary>
    ''' Finds the SYSID for the picked name by running the same date-range query for SYSIDs and
    ''' selecting the entry at the same index. This lets two takes with the same name be told apart,
    ''' but only while both queries return rows in the same order. It then loads that take's date
    ''' and its creator's name.
    ''' </summary>
    Private Sub tbLoadName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLoadName.SelectedIndexChanged
        'Get the sys id from the a2stocktake that was created
        Dim rsRecordset As New Recordset
        rsRecordset.ActiveConnection = myDad.myConnection
        Try
            rsRecordset.Open("SELECT SYSID from s3STOCKTAKE WHERE sTAKEDATE between '" & Format(dtFromDate.Value, "MM/dd/yyyy") & "' and '" & Format(dtLoadDate.Value, "MM/dd/yyyy") & "' ORDER BY sTakeDate DESC")
            'Had to be changed as two same take names on date
            rsRecordset.MoveFirst()
            tbSysID.Items.Clear()
            While Not rsRecordset.EOF
                tbSysID.Items.Add(rsRecordset.Fields("SYSID").Value.ToString())
                rsRecordset.MoveNext()
            End While
            tbSysID.SelectedIndex = tbLoadName.SelectedIndex
            rsRecordset.Close()

            Dim myCommand As New OleDbCommand()

            myCommand.Connection = myDad.myOleConnection
            myCommand.CommandType = CommandType.Text

            ' A null creator is read as -1, so the staff lookups below run with USERID=-1 instead
            ' of failing on null.
            myCommand.CommandText = "SELECT sTAKEDATE,ISNULL(sUSERID,-1) AS USERID from s3STOCKTAKE WHERE SYSID=?"
            myCommand.Parameters.AddWithValue("?", tbSysID.Text)
            Dim dR As OleDbDataReader = myCommand.ExecuteReader()
            'Following while loop checks iF any records satisfied the query
            While dR.Read
                selDate = dR.Item("sTAKEDATE")
                ' Setting both pickers to the stored date raises their ValueChanged handlers; the
                ' two values are then equal, so neither handler changes anything.
                dtFromDate.Value = CDate(dR.Item("sTAKEDATE"))
                dtLoadDate.Value = CDate(dR.Item("sTAKEDATE"))
                Dim tempName As String = GetText("FORENAME", "s3STAFF", "USERID=" & dR.Item("USERID").ToString, myDad)
                Dim tempNameS As String = GetText("SURNAME", "s3STAFF", "USERID=" & dR.Item("USERID").ToString, myDad)
                lblCreatedBy.Text = "Created By: " & tempName & " " & tempNameS
            End While
            dR.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the range valid: if the end date is moved before the start date, the start date
    ''' follows it.
    ''' </summary>
    Private Sub dtLoadDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtLoadDate.ValueChanged
        If DateTime.Compare(dtFromDate.Value, dtLoadDate.Value) > 0 Then dtFromDate.Value = dtLoadDate.Value
    End Sub

    ''' <summary>
    ''' If the start date is moved past the end date, the end date follows it, so the list query
    ''' always gets start no later than end.
    ''' </summary>
    Private Sub dtFromDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFromDate.ValueChanged
        If DateTime.Compare(dtFromDate.Value, dtLoadDate.Value) > 0 Then dtLoadDate.Value = dtFromDate.Value
    End Sub

    Private Sub cbLocations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLocations.SelectedIndexChanged
    End Sub

    Private Sub cbTakeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTakeType.SelectedIndexChanged
    End Sub

    Private Sub dgvStockList_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockList.CellContentClick

    End Sub

    ''' <summary>
    ''' Enter in the adjustment box saves the value, which is the keyboard path for entering counts.
    ''' </summary>
    Private Sub tbAdj_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbAdj.KeyDown
        If e.KeyCode = Keys.Return Then
            bAdj.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' When AllowNumber returns True for a character, the key is marked handled and never reaches
    ''' the box.
    ''' </summary>
    Private Sub tbAdj_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbAdj.KeyPress
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Entering the actual column (index 7) loads that cell's value into tbAdj and puts the detail
    ''' SYSID from column 13 in its Tag. Entering any other column, or a failed read, clears both,
    ''' so bAdj will refuse to save.
    ''' </summary>
    Private Sub dgvStockList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockList.CellEnter
        If e.ColumnIndex = 7 Then ' the actual column
            'get the pointer
            Try
                tbAdj.Text = dgvStockList.CurrentCell.Value.ToString
                tbAdj.Tag = dgvStockList.Item(13, e.RowIndex).Value.ToString
            Catch ex As Exception
                tbAdj.Text = ""
                tbAdj.Tag = ""
            End Try
        Else
            tbAdj.Text = ""
            tbAdj.Tag = ""
        End If
        ' Runs only right after an adjustment, so that the SendKeys move lands the cursor back in
        ' the entry box with its text selected.
        If bMove Then
            tbAdj.Focus()
            tbAdj.SelectAll()
            bMove = False
        End If

    End Sub

    Private Sub dgvStockList_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvStockList.SelectionChanged

    End Sub

    Private Sub tbAdj_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAdj.TextChanged
    End Sub

    ''' <summary>
    ''' Shows help for the hovered control, using its Text as the caption, or "Help" when the
    ''' control has no Text or an empty one. The sender is late-bound, so .text and .Name are
    ''' resolved at run time.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        'just shows the tooltip text
        Try
            sHelp = sender.text
        Catch ex As Exception
            sHelp = "Help"
        End Try
        If sHelp = "" Then sHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to MouseHover on every control at
    ''' every level. Controls added later, such as report viewers in new tabs, do not get the
    ''' handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim thisControl As Control

        For Each thisControl In ParentCont.Controls
            If thisControl.Controls.Count > 0 Then
                'do recursive calling if the control has children
                ItterateControls(thisControl)
            End If

            Try
                AddHandler thisControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next thisControl

    End Sub

    ''' <summary>
    ''' Runs once when the form loads, so the help handlers are attached a single time.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
