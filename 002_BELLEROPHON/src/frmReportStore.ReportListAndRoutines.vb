' Manages stored report files held in the s3REPORTSTORE table, and also hosts one-off data
' maintenance routines for stock prices, stock codes and supplier rows. FormStart must run first:
' it loads the report list and the colour combo. Each list row carries the report SYSID in column
' 0, its name in column 1 and the system flag text in column 2, and every report handler reads
' those columns from the first selected item before acting. Reads go through ADODB recordsets on
' myDad.myConnection, writes through OleDb commands on myDad.myOleConnection, and each change is
' followed by GetReports so the list matches the table.
Imports BELLEROPHON.s3GBCode

Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

    ''' <summary>
    ''' Runs when the form is torn down, undoing the open flag and the active screen entry that the
    ''' rest of the program keeps for this form.
    ''' </summary>
    Private Sub frmReportStore_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        'clear the menu open flag
        Try
            ' Each cleanup step has its own Try so a failure here does not stop the screen entry
            ' from being removed.
            mymum.bReports = False
        Catch ex As Exception

        End Try

        'delete entry from ActiveScreensDB
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Though named as an Activated handler, this handles Load, so the skin is applied once when
    ''' the form first loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Entry point the caller must invoke after creating the form, since nothing in Load fills the
    ''' list or combo.
    ''' </summary>
    Public Sub FormStart()
        'set the info tab active
        XtraTabControl1.SelectedTabPage = XtraTabPage1

        ' Buttons are disabled after the reload because refilling the list leaves nothing
        ' selected.
        GetReports()

        'disable all buttons
        SetButtons(False)

        'populate the colours combobox
        PopColours()
    End Sub

#Region "Colours comboBox"
    ''' <summary>
    ''' Fills the colour combo with every cNAME from s3COLOURS in alphabetical order; there is no
    ''' Try, so a database error propagates to the caller of FormStart.
    ''' </summary>
    Private Sub PopColours()
        Dim rsData As New ADODB.Recordset
        Dim strSQL As String = ""

        strSQL = "SELECT * FROM s3COLOURS ORDER BY cNAME ASC"
        rsData.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' The combo is cleared only when rows exist, so an empty colour table leaves any existing
        ' items in place.
        If rsData.RecordCount > 0 Then
            rsData.MoveFirst()
            cboxCol.Properties.Items.Clear()
            While rsData.EOF = False
                cboxCol.Properties.Items.Add(rsData.Fields("cNAME").Value)
                rsData.MoveNext()
            End While

        End If
        rsData.Close()
    End Sub

#End Region

#Region "Get Reports"
    ''' <summary>
    ''' Rebuilds the report list from s3REPORTSTORE ordered by name, one row per record with SYSID,
    ''' name, system flag, run count and last run date as columns.
    ''' </summary>
    Private Sub GetReports()
        Dim rsData As New ADODB.Recordset
        Try
            Dim strSQL As String = ""
            Dim nuItem As ListViewItem
            Dim sID As String

            strSQL = "SELECT * FROM s3REPORTSTORE ORDER BY rNAME"
            ' A keyset cursor is used so RecordCount holds the real row count for the label, e.g.
            ' 12 rows give "Reports (12)".
            rsData.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            'clear the listview
            lviewReports.Items.Clear()

            'report count
            lblRepCount.Text = "Reports (" & rsData.RecordCount.ToString & ")"

            If rsData.RecordCount > 0 Then
                rsData.MoveFirst()

                While rsData.EOF = False
                    'get the SYSID as a string and add to the listview
                    sID = CType((rsData.Fields("SYSID").Value), String)
                    nuItem = New ListViewItem(sID)

                    'populate the other columns with data
                    nuItem.SubItems.Add(rsData.Fields("rNAME").Value)

                    nuItem.SubItems.Add(rsData.Fields("rSYSTEM").Value)


                    nuItem.SubItems.Add(rsData.Fields("iRUNCOUNT").Value)

                    ' A null last run date shows as an empty cell; otherwise it is shown as
                    ' day/month/year with 24-hour hours and minutes.
                    If rsData.Fields("dLASTRUNDATE").Value Is System.DBNull.Value Then
                        nuItem.SubItems.Add("")
                    Else
                        nuItem.SubItems.Add(Format(rsData.Fields("dLASTRUNDATE").Value, "dd/MM/yyyy HH:mm"))
                    End If


                    'add the item to the listview
                    lviewReports.Items.AddRange(New System.Windows.Forms.ListViewItem() {nuItem})

                    rsData.MoveNext()
                End While
            End If

            rsData.Close()


        Catch ex As Exception
            ' The recordset is closed only if it got as far as opening, so a failed Open does not
            ' raise a second error here.
            If rsData.State = ADODB.ObjectStateEnum.adStateOpen Then rsData.Close()
            cMsgBoxOK("Ok", "Error Getting Report List.", "Error", False, False)
        End Try
    End Sub
#End Region

#Region "Export/Import Routines"
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        'recall the reports and disable all buttons
        SetButtons(False)
        GetReports()
    End Sub

    ''' <summary>
    ''' Writes the selected report's stored file out to disk, suggesting the report name plus ".rpt"
    ''' as the file name.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If lviewReports.SelectedItems.Count > 0 Then

            Dim objSFD As New SaveFileDialog()
            objSFD.Filter = "Crystal Report Files|*.rpt"
            objSFD.Title = "Please Select a Folder to Export The Report To"

            objSFD.FileName = lviewReports.SelectedItems(0).SubItems(1).Text & ".rpt"
            ' Proceeds only when the dialog was not cancelled and a file name was chosen.
            If (Not (objSFD.ShowDialog() = DialogResult.Cancel) And objSFD.FileName <> "") Then

                'Export The Selected Report from the server to the pc
                s3GBCode.GetFileFromDB("rREPORT", "s3REPORTSTORE", "SYSID=" & lviewReports.SelectedItems(0).SubItems(0).Text, objSFD.FileName, myDad)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the stored file of the selected report with a chosen .rpt file, keeping its SYSID,
    ''' name and flags.
    ''' </summary>
    Private Sub btnImportUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportUpdate.Click

        'only allow if an item is selected
        If lviewReports.SelectedItems.Count > 0 Then

            Dim objOFD As New OpenFileDialog()
            objOFD.Filter = "Crystal Report Files|*.rpt"
            objOFD.Title = "Please Select a Report to Import and Update"

            If (Not (objOFD.ShowDialog() = DialogResult.Cancel) Or objOFD.FileName <> "") Then

                'update this report
                If cMsgBox("Yes", "No", "Are you Sure you want to Replace the Selected Report?", "Please Confirm", False, False) = 1 Then
                    ' cMsgBox returning 1 is taken as the Yes answer; only then is the rREPORT
                    ' column of the row matching the selected SYSID overwritten.
                    s3GBCode.PutFileIntoDB("rREPORT", "s3REPORTSTORE", "SYSID=" & lviewReports.SelectedItems(0).SubItems(0).Text, objOFD.FileName, myDad)
                    cMsgBoxOK("Ok", "Report Replaced.", "Success", False, False)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a new report row named from txtNewRepName and stores the chosen file in it.
    ''' </summary>
    Private Sub btnImportNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportNew.Click
        Dim bErr As Boolean = False

        ' A blank or all-space name stops the import before any dialog opens.
        If Trim(txtNewRepName.Text) = "" Then
            bErr = True
            cMsgBoxOK("Ok", "You must Enter a New Report Name.", "Error", False, False)
        End If

        If Not bErr Then
            Try
                'Import a report and give it the Report Name specified in the textbox field
                Dim objOFD As New OpenFileDialog()
                objOFD.Filter = "Crystal Report Files|*.rpt"
                objOFD.Title = "Please Select a New Report to Import"

                If (Not (objOFD.ShowDialog() = DialogResult.Cancel) Or objOFD.FileName <> "") Then
                    'get the SYSID
                    Dim sNewID As String
                    Dim nuID As Long

                    'add entry to rep db
                    nuID = GetNewSeed(myDad)
                    sNewID = nuID.ToString

                    Dim objCom As New OleDb.OleDbCommand
                    Dim strSQL As String

                    ' rSYSTEM is stored as the text "True" or "False" from the checkbox, the same
                    ' text form the double-click toggle compares against.
                    strSQL = "INSERT INTO s3REPORTSTORE (SYSID,rNAME,rSYSTEM) VALUES (" & sNewID & ",?,'" & cbSys.Checked.ToString & "')"


                    objCom.CommandText = strSQL
                    ' OleDb binds ? placeholders by position, so the parameter name is only a
                    ' label.
                    objCom.Parameters.AddWithValue("@rNAME", txtNewRepName.Text)
                    objCom.Connection = myDad.myOleConnection
                    objCom.ExecuteScalar()

                    'add the report to the report db
                    PutFileIntoDB("rREPORT", "s3REPORTSTORE", "SYSID=" & sNewID, objOFD.FileName, myDad)

                    txtNewRepName.Text = ""
                    'refresh the listview
                    GetReports()

                    cMsgBoxOK("Ok", "New Report Added.", "Success", False, False)
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Adding the New Report.", "Error", False, False)
            End Try
        End If

    End Sub

#End Region

#Region "Listview and Buttons"

    ''' <summary>
    ''' Sorts the list by the clicked column index through the shared sort helper.
    ''' </summary>
    Private Sub lviewReports_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewReports.ColumnClick
        SortListView(lviewReports, e.Column)
    End Sub

    ''' <summary>
    ''' Double-clicking flips the system flag of the selected report and reloads the list to show
    ''' the new value.
    ''' </summary>
    Private Sub lviewReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewReports.DoubleClick
        'set the system report status
        If lviewReports.SelectedItems.Count > 0 Then
            Try
                Dim objCom As New OleDb.OleDbCommand
                Dim strSQL As String
                Dim bState As Boolean = True

                ' Only the exact text "True" flips to False; any other text, including an empty
                ' cell, is written as True.
                If lviewReports.SelectedItems(0).SubItems(2).Text = "True" Then
                    bState = False
                Else
                    bState = True
                End If

                strSQL = "UPDATE s3REPORTSTORE SET rSYSTEM='" & bState.ToString & "' WHERE SYSID=" & lviewReports.SelectedItems(0).SubItems(0).Text
                objCom.CommandText = strSQL
                objCom.Connection = myDad.myOleConnection
                objCom.ExecuteScalar()

                GetReports()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error setting System Report Status.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected name into the rename box and enables the buttons that need a selection,
    ''' disabling them again when the selection clears.
    ''' </summary>
    Private Sub lviewReports_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewReports.SelectedIndexChanged
        If lviewReports.SelectedItems.Count > 0 Then
            txtRepName.Text = lviewReports.SelectedItems(0).SubItems(1).Text
            SetButtons(True)
        Else
            SetButtons(False)
        End If
    End Sub

    ''' <summary>
    ''' Every button that acts on the selected report is enabled or disabled together.
    ''' </summary>
    Private Sub SetButtons(ByVal mySet As Boolean)
        btnExport.Enabled = mySet
        btnRename.Enabled = mySet
        btnImportUpdate.Enabled = mySet
        btnDelete.Enabled = mySet
    End Sub

    ''' <summary>
    ''' Renames the selected report to the text in txtRepName, passing the name as a parameter; a
    ''' blank name is refused with a message.
    ''' </summary>
    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click
        If lviewReports.SelectedItems.Count > 0 Then
            'check there is someting in the text box
            If Trim(txtRepName.Text) <> "" Then
                Try
                    Dim objCom As New OleDb.OleDbCommand
                    Dim strSQL As String

                    strSQL = "UPDATE s3REPORTSTORE SET rNAME=? WHERE SYSID=" & lviewReports.SelectedItems(0).SubItems(0).Text
                    objCom.CommandText = strSQL
                    objCom.Parameters.AddWithValue("@rNAME", txtRepName.Text)
                    objCom.Connection = myDad.myOleConnection
                    objCom.ExecuteScalar()

                    ' The box is cleared before the reload because the reload drops the selection
                    ' that filled it.
                    txtRepName.Text = ""
                    'refresh the listview
                    GetReports()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error Renaming the Report.", "Error", False, False)
                End Try

            Else
                cMsgBoxOK("Ok", "You must Enter a Report Name.", "Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row of the first selected report after a Yes answer, then reloads the list.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If cMsgBox("Yes", "No", "Are you Sure you want to Permanently Delete the Selected Report?", "Please Confirm", False, False) = 1 Then

            'delete an item from the DB
            Dim objCom As New OleDb.OleDbCommand
            Dim strSQL As String

            strSQL = "DELETE FROM s3REPORTSTORE WHERE SYSID=" & lviewReports.SelectedItems(0).SubItems(0).Text
            objCom.CommandText = strSQL
            objCom.Connection = myDad.myOleConnection
            objCom.ExecuteScalar()

            GetReports()
            cMsgBoxOK("Ok", "The Selected Report was Deleted.", "Success", False, False)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Sets list prices in s3STOCKRANGECOSTING from the imported agTEMPPRICELIST rows, after
    ''' copying the table to a time-stamped backup.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cMsgBox("Yes", "No", "Run the Routine now?", "Confirm", False, False) = 1 Then
            Dim rsPRICES As New ADODB.Recordset
            Dim sSTOCKID As String = ""
            Dim sRANGEID As String = ""
            Dim dPrice As Double = 0
            Dim strSQL As String = ""
            Dim myCount As Integer = 0
            Dim updCount As Integer = 0

            ' The button stays disabled while the loop runs and is re-enabled on both the success
            ' and error paths.
            Me.Button1.Enabled = False
            Try

            Dim myComm As New OleDb.OleDbCommand

            'back up stock range costing table
            strSQL = ""
            ' The backup name ends in day, month, year, hour and minute; SELECT INTO fails if that
            ' table already exists, so a second run within the same minute goes to the error
            ' branch before any price changes.
            strSQL = "SELECT * INTO s3STOCKRANGECOSTING_" & Format(Now, "ddMMyyyy_HHmm").ToString & " FROM s3STOCKRANGECOSTING"

            myComm.CommandText = strSQL
            myComm.Connection = myDad.myOleConnection
            myComm.ExecuteScalar()

            'Get the imported price list
            strSQL = "SELECT * FROM agTEMPPRICELIST ORDER BY CODE ASC"

            rsPRICES.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsPRICES.RecordCount > 0 Then
                rsPRICES.MoveFirst()

                Do While rsPRICES.EOF = False
                    ' Code and range text are matched through GetID, with quotes doubled by
                    ' QuoteText so values containing apostrophes stay inside the SQL literal.
                    sSTOCKID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" + QuoteText(rsPRICES.Fields("CODE").Value) + "'", myDad).ToString
                    sRANGEID = GetID("SYSID", "s3RANGES", "rRANGENAME='" + QuoteText(rsPRICES.Fields("RANGE").Value) + "'", myDad).ToString
                    dPrice = CType(rsPRICES.Fields("LIST").Value, Double)

                    ' A stock ID that converts to zero is skipped, as is a zero list price, so
                    ' those rows leave the costing table untouched.
                    If CType(sSTOCKID, Double) <> 0 Then
                        If dPrice <> 0 Then
                            strSQL = "UPDATE s3STOCKRANGECOSTING SET sLISTPRICE=" & dPrice.ToString & " WHERE sSTOCKID=" & sSTOCKID & " AND sRANGEID=" & sRANGEID

                            myComm.CommandText = strSQL
                            myComm.Connection = myDad.myOleConnection
                            myComm.ExecuteScalar()

                            ' updCount counts UPDATE statements issued, not rows changed; e.g. 500
                            ' imported rows with 20 zero prices give at most 480.
                            updCount = updCount + 1


                        End If
                    End If
                    myCount = myCount + 1
                    ' myCount counts every imported row, so the label ends at e.g. "500 of 500";
                    ' Update forces a repaint because the loop runs on the UI thread.
                    lblStat.Text = myCount.ToString & " of " & rsPRICES.RecordCount.ToString
                    lblStat.Update()
                    rsPRICES.MoveNext()
                Loop
            End If

            rsPRICES.Close()
            Catch ex As Exception
                If rsPRICES.State = ADODB.ObjectStateEnum.adStateOpen Then rsPRICES.Close()
                Me.Button1.Enabled = True
                cMsgBoxOK("Ok", "Error Updating Prices.", "Error", False, False)
                Exit Sub
            End Try

            Me.Button1.Enabled = True
            cMsgBoxOK("Ok", updCount.ToString & " Prices Updated.", "Done", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Marks stock codes as unpublished when they are made-in, of type code 1, flagged as not in
    ''' the guide and absent from agTEMPCODELIST, after backing up s3STOCKDESCRIPTION.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cMsgBox("Yes", "No", "Run the Routine now?", "Confirm", False, False) = 1 Then
            Dim rsUNIT As New ADODB.Recordset
            Dim strSQL As String = ""
            Dim myCount As Integer = 0

            Me.Button2.Enabled = False
            Try

            Dim myComm As New OleDb.OleDbCommand

            'back up stock Codes table
            strSQL = ""
            ' Uses the same minute-stamped backup naming as the price routine, so the same-minute
            ' clash leads to the error branch before any update.
            strSQL = "SELECT * INTO s3STOCKDESCRIPTION_" & Format(Now, "ddMMyyyy_HHmm").ToString & " FROM s3STOCKDESCRIPTION"

            myComm.CommandText = strSQL
            myComm.Connection = myDad.myOleConnection
            myComm.ExecuteScalar()

            'Get the made-in stock codes that are not in the guide
            strSQL = ""
            strSQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKTYPES.sTYPECODE, s3STOCKDESCRIPTION.sMADEIN, "
            strSQL += "s3STOCKDESCRIPTION.sINGUIDE "
            strSQL += "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            strSQL += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
            strSQL += "WHERE (s3STOCKTYPES.sTYPECODE = 1) AND (s3STOCKDESCRIPTION.sMADEIN = 'true') AND (s3STOCKDESCRIPTION.sINGUIDE = 'false')"

            rsUNIT.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsUNIT.RecordCount > 0 Then
                rsUNIT.MoveFirst()

                Do While rsUNIT.EOF = False
                    ' An empty result from GetText is taken to mean the code has no row in the
                    ' imported code list.
                    If GetText("CODE", "agTEMPCODELIST", "CODE='" + QuoteText(rsUNIT.Fields("sOURCODE").Value) + "'", myDad) = "" Then
                        strSQL = "UPDATE s3STOCKDESCRIPTION SET sPUBLISH='False' WHERE sSTOCKID=" & rsUNIT.Fields("sSTOCKID").Value.ToString()

                        myComm.CommandText = strSQL
                        myComm.Connection = myDad.myOleConnection
                        myComm.ExecuteScalar()

                        ' myCount counts codes set to unpublished, which is the total shown at the
                        ' end.
                        myCount = myCount + 1

                    End If

                    rsUNIT.MoveNext()
                Loop
            End If

            rsUNIT.Close()
            Catch ex As Exception
                If rsUNIT.State = ADODB.ObjectStateEnum.adStateOpen Then rsUNIT.Close()
                Me.Button2.Enabled = True
                cMsgBoxOK("Ok", "Error Updating Codes.", "Error", False, False)
                Exit Sub
            End Try

            Me.Button2.Enabled = True
            cMsgBoxOK("Ok", myCount.ToString & " Codes Updated.", "Done", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Finds stock and range pairs of type code 1 with more than one supplier row and removes one
    ''' supplier row per pass.
    ''' </summary>
    Public Sub clearStockDups()
        Dim dt As DateTime = System.DateTime.Now
        Dim rsRoyal As ADODB.Recordset
        ' The SUPPCOUNT column and the final subquery both count supplier rows for the pair, but
        ' only the second, which ignores the default flag, filters the rows.
        Dim sQUERY As String = "SELECT     s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKTYPES.sTYPECODE, s3RANGES.rRANGENAME, (SELECT     COUNT(SYSID) AS Expr1 FROM s3STOCKSUPPS WHERE      (sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID) AND (sRANGEID = s3STOCKRANGECOSTING.sRANGEID) AND (sDEFAULT = 'true')) AS SUPPCOUNT, s3STOCKRANGECOSTING.sRANGEID FROM         s3STOCKRANGECOSTING LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND ((SELECT     COUNT(SYSID) AS Expr1 FROM         s3STOCKSUPPS AS s3STOCKSUPPS_1 WHERE     (sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID) AND (sRANGEID = s3STOCKRANGECOSTING.sRANGEID)) > 1)"
        Dim sSTOCK As String = ""
        Dim nuCount As Integer = 0
        Dim nuSYSID As Integer = 0
        Dim sCODE As String = ""



        rsRoyal = New ADODB.Recordset
        rsRoyal.ActiveConnection = myDad.myConnection

        Dim rsRoyal1 As ADODB.Recordset
        rsRoyal1 = New ADODB.Recordset
        rsRoyal1.ActiveConnection = myDad.myConnection

        Dim objC As New OleDb.OleDbCommand
        objC.Connection = myDad.myOleConnection

        rsRoyal.Open(sQUERY)
        If Not rsRoyal.EOF Then
            rsRoyal.MoveFirst()
            Do While Not rsRoyal.EOF
                nuCount = 0

                ' The count is taken again just before deleting, so a pair that repeats in the
                ' result loses a row only while it still has more than one.
                objC.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKSUPPS WHERE SRANGEID = " & rsRoyal.Fields("sRANGEID").Value & " AND SSTOCKID = " & rsRoyal.Fields("sSTOCKID").Value
                nuCount = objC.ExecuteScalar
                If nuCount > 1 Then

                    objC.CommandText = "SELECT SYSID FROM S3STOCKSUPPS WHERE SRANGEID = " & rsRoyal.Fields("sRANGEID").Value & " AND SSTOCKID = " & rsRoyal.Fields("sSTOCKID").Value
                    ' ExecuteScalar returns the first column of the first row, so a single SYSID
                    ' is deleted each time; e.g. a pair with 3 supplier rows is left with 2.
                    nuSYSID = objC.ExecuteScalar

                    objC.CommandText = "DELETE FROM S3STOCKSUPPS WHERE SYSID = " & nuSYSID
                    objC.ExecuteScalar()

                End If
                rsRoyal.MoveNext()
            Loop
            rsRoyal.Close()
        End If

    End Sub

    ''' <summary>
    ''' Removes duplicate default supplier rows, deleting one row from each group that shares stock,
    ''' range and supplier.
    ''' </summary>
    Public Sub clearDupDefSuppliers()
        'remove all default suppliers with duplication
        Dim rsData As ADODB.Recordset

        Dim nuSysID As Integer = 0

        Dim objW As New OleDb.OleDbCommand
        objW.Connection = myDad.myOleConnection

        Dim strSQL As String = "SELECT SSTOCKID, SRANGEID, SDEFAULT, SSUPPID FROM S3STOCKSUPPS WHERE SDEFAULT = 'TRUE'"
        strSQL += " GROUP BY SSTOCKID, SRANGEID, SDEFAULT, SSUPPID"
        ' Each COUNT counts the group's non-null values, so a group passes when it holds more than
        ' one such row.
        strSQL += " HAVING(COUNT(SSTOCKID) > 1 And COUNT(SRANGEID) > 1 And COUNT(SDEFAULT) > 1 And COUNT(SSUPPID) > 1)"

        rsData = New ADODB.Recordset
        rsData.ActiveConnection = myDad.myConnection

        rsData.Open(strSQL)
        If Not rsData.EOF Then
            rsData.MoveFirst()
            Do While Not rsData.EOF
                ' TOP(1) picks a single matching SYSID, so a group of 3 identical default rows is
                ' left with 2 after one run.
                objW.CommandText = "SELECT TOP(1)SYSID FROM S3STOCKSUPPS WHERE SSTOCKID = " & rsData.Fields("SSTOCKID").Value & " AND SRANGEID = " & rsData.Fields("SRANGEID").Value & " AND SDEFAULT = 'TRUE' AND SSUPPID = " & rsData.Fields("SSUPPID").Value
                nuSysID = FixNullInt(objW.ExecuteScalar)
                ' The delete is skipped unless FixNullInt yields a positive SYSID.
                If nuSysID > 0 Then
                    objW.CommandText = "DELETE FROM S3STOCKSUPPS WHERE SYSID = " & nuSysID
                    Try
                        ' A failed delete shows a message and the loop carries on with the next
                        ' group.
                        objW.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error removing duplicate default supplier.", "Error", True, True)
                    End Try
                End If
                rsData.MoveNext()
            Loop
        End If
        rsData.Close()

    End Sub

    ''' <summary>
    ''' Runs the duplicate default supplier cleanup straight away, with no confirmation prompt.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        clearDupDefSuppliers()

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value such as it's becomes it''s and stays inside its SQL
    ''' string literal.
    ''' </summary>
    Private Function QuoteText(ByVal value As Object) As String
        'double any single quotes so the value stays inside its SQL string literal
        Return CStr(value).Replace("'", "''")
    End Function

End Class
