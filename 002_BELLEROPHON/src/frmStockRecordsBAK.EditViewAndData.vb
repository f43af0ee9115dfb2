' Switches the stock record form between a read-only view mode and a permission-checked edit mode,
' and holds the small SQL helpers that every edit handler writes through. Edit mode enables the
' editing controls, sets SaveChanges and starts a one-second countdown in iTimeOut. Each write
' through UpdateData, InsertData or DELETEData resets that countdown, and tTimeOut_Tick returns
' the form to ViewMode when it reaches zero. While SaveChanges is set, each successful write also
' stamps the current user, date and time on the s3STOCKMASTER row for iStockSYSCODE. Handlers for
' availability, KBB type, stock type, material type and ranges build their values from the
' controls and pass them to these helpers.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports ADODB

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, then walks every s3STOCKMASTER row and calls DefaultLocations with
    ''' that row's SYSID as text and True, advancing the progress bar once per row.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button32.Click

        ' Only a return value of 1 from cMsgBox starts the reset; any other answer leaves the data
        ' untouched.
        If s3GBCode.cMsgBox("Yes", "No", "Resest all items and colours Locations to deault (This is destructive)", "Are you sure?", , ) = 1 Then
            Dim Mystock As New ADODB.Recordset
            Dim myStockCMD As New OleDbCommand
            Dim sQuery As String
            Dim SysID As Long

            sQuery = "SELECT * FROM s3STOCKMASTER"
            ' The keyset cursor lets the loop walk forward over every master row until EOF.
            Mystock.Open(sQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            Mystock.MoveFirst()

            ProgressBar1.Minimum = 0
            ' The bar's maximum comes from a separate row count of s3STOCKMASTER, while its value
            ' is driven by the loop counter below.
            ProgressBar1.Maximum = s3GBCode.RecordCount(myDad.myOleConnection, "s3STOCKMASTER")
            ProgressBar1.Value = 0
            Do While Not Mystock.EOF
                'SET STOCK ITEM DEFAULTS

                DefaultLocations(Mystock.Fields("SYSID").Value.ToString, True)

                ' SysID here is only a row counter starting at 0, not a key; after the third row
                ' it holds 3.
                SysID += 1
                ProgressBar1.Value = SysID
                Mystock.MoveNext()
            Loop
            Mystock.Close()



        End If


    End Sub

    ''' <summary>
    ''' After CanUserAccess approves this form and the clicked button for the current user, enables
    ''' the editing controls that ViewMode disables and starts the inactivity countdown. A control
    ''' added to one of these two lists needs a matching line in the other so the two modes stay
    ''' symmetric.
    ''' </summary>
    Private Sub btEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btEdit.Click


        'CHECK FOR ACCESS PERMISSIONS
        If s3GBCode.CanUserAccess(myDad, Me.Name, (sender.name), myDad.UserId.ToString, False) = True Then
            globEdit = True
            btView.Enabled = True
            btEdit.Enabled = False
            ' iTimeOut drops by one per tick, and the 1000 ms interval makes it a count of seconds
            ' before tTimeOut_Tick forces view mode.
            iTimeOut = iTimeOutInterval
            tTimeOut.Interval = 1000
            tTimeOut.Enabled = True
            tTimeOut.Start()
            lbMode.Text = "Edit Mode"
            lbMode.BackColor = Color.Honeydew
            ' SaveChanges gates the user stamp in the write helpers and lets the stock type and
            ' material type labels open their pickers.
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
            ' The expiry date editor only opens when its checkbox is already ticked; otherwise
            ' only the checkbox itself becomes usable.
            If expChkBox.Checked = True Then
                explbl.ForeColor = Color.Navy
                ExpiryDate.ForeColor = Color.Navy
                ExpiryDate.BackColor = Color.Honeydew
                ExpiryDate.Enabled = True
                expclear.Enabled = True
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

            ' Each edge and groove label is enabled only when its matching checkbox is ticked,
            ' while ViewMode disables all eight labels regardless.
            cbE1.Enabled = True
            If cbE1.Checked = True Then
                lbl_EDGE_1.Enabled = True
                lbl_EDGE_1.BackColor = Color.Honeydew
            End If
            cbE2.Enabled = True
            If cbE2.Checked = True Then
                lbl_EDGE_2.Enabled = True
                lbl_EDGE_2.BackColor = Color.Honeydew
            End If
            cbE3.Enabled = True
            If cbE3.Checked = True Then
                lbl_EDGE_3.Enabled = True
                lbl_EDGE_3.BackColor = Color.Honeydew
            End If
            cbE4.Enabled = True
            If cbE4.Checked = True Then
                lbl_EDGE_4.Enabled = True
                lbl_EDGE_4.BackColor = Color.Honeydew
            End If
            cbG1.Enabled = True
            If cbG1.Checked = True Then
                lbl_GROOVE_1.Enabled = True
                lbl_GROOVE_1.BackColor = Color.Honeydew
            End If
            cbG2.Enabled = True
            If cbG2.Checked = True Then
                lbl_GROOVE_2.Enabled = True
                lbl_GROOVE_2.BackColor = Color.Honeydew
            End If
            cbG3.Enabled = True
            If cbG3.Checked = True Then
                lbl_GROOVE_3.Enabled = True
                lbl_GROOVE_3.BackColor = Color.Honeydew
            End If
            cbG4.Enabled = True
            If cbG4.Checked = True Then
                lbl_GROOVE_4.Enabled = True
                lbl_GROOVE_4.BackColor = Color.Honeydew
            End If
            Me.GroupBox1.Enabled = True
            btAddImage.Enabled = True
            btRemoveImage.Enabled = True
            chkboxPostalItem.Enabled = True
            btAddColourSelection.Enabled = True
            btUpdateColFromRanges.Enabled = True
            btRemoveSelCol.Enabled = True
            btnAddNewLoc.Enabled = True
            btGetLocations.Enabled = True
            btAddSubFromCode.Enabled = True
            btCopySubFromProduct.Enabled = True
            btRemoveSelSub.Enabled = True
            bBOMCodeSearch.Enabled = True
            btUpdate.Enabled = True
            cbHand.Enabled = True
            tbQty.Enabled = True
            btnMoveBomUp.Enabled = True
            btnMoveBomDown.Enabled = True
            btnRemoveChkRoute.Enabled = True
            btnAddChkChoices.Enabled = True
            btnUp.Enabled = True
            btnDown.Enabled = True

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
    ''' Also invoked by tTimeOut_Tick when the countdown expires, so both paths end in ViewMode.
    ''' </summary>
    Private Sub btView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btView.Click

        ViewMode()


    End Sub

    'REUSABLE ROUTINES

#Region "REUSABLE DATA ROUTINES"

    ''' <summary>
    ''' Returns the form to read-only: clears globEdit and SaveChanges, stops the countdown timer
    ''' and disables the controls that btEdit_Click enables. With SaveChanges false, the write
    ''' helpers skip the user stamp and clicks on the stock and material type labels do nothing.
    ''' </summary>
    Public Sub ViewMode() 'view mode

        globEdit = False
        btView.Enabled = False
        btEdit.Enabled = True
        tTimeOut.Enabled = False
        tTimeOut.Stop()

        lbMode.Text = "View Mode"
        lbMode.BackColor = Color.MistyRose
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
        explbl.ForeColor = Color.DimGray
        ExpiryDate.ForeColor = Color.DimGray
        ExpiryDate.BackColor = Color.MistyRose
        ExpiryDate.Enabled = False
        expclear.Enabled = False
        Me.GroupBox1.Enabled = False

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


        cbE1.Enabled = False
        cbE2.Enabled = False
        cbE3.Enabled = False
        cbE4.Enabled = False

        cbG1.Enabled = False
        cbG2.Enabled = False
        cbG3.Enabled = False
        cbG4.Enabled = False

        lbl_EDGE_1.Enabled = False
        lbl_EDGE_1.BackColor = Color.MistyRose
        lbl_EDGE_2.Enabled = False
        lbl_EDGE_2.BackColor = Color.MistyRose
        lbl_EDGE_3.Enabled = False
        lbl_EDGE_3.BackColor = Color.MistyRose
        lbl_EDGE_4.Enabled = False
        lbl_EDGE_4.BackColor = Color.MistyRose
        lbl_GROOVE_1.Enabled = False
        lbl_GROOVE_1.BackColor = Color.MistyRose
        lbl_GROOVE_2.Enabled = False
        lbl_GROOVE_2.BackColor = Color.MistyRose
        lbl_GROOVE_3.Enabled = False
        lbl_GROOVE_3.BackColor = Color.MistyRose
        lbl_GROOVE_4.Enabled = False
        lbl_GROOVE_4.BackColor = Color.MistyRose

        btAddImage.Enabled = False
        btRemoveImage.Enabled = False
        chkboxPostalItem.Enabled = False

        btAddColourSelection.Enabled = False
        btUpdateColFromRanges.Enabled = False
        btRemoveSelCol.Enabled = False

        btnAddNewLoc.Enabled = False
        btGetLocations.Enabled = False


        btAddSubFromCode.Enabled = False
        btCopySubFromProduct.Enabled = False
        btRemoveSelSub.Enabled = False


        btUpdate.Enabled = False
        cbHand.Enabled = False
        tbQty.Enabled = False

        btnMoveBomUp.Enabled = False
        btnMoveBomDown.Enabled = False
        btnRemoveChkRoute.Enabled = False
        btnAddChkChoices.Enabled = False

        btnUp.Enabled = False
        btnDown.Enabled = False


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
    ''' Returns the SYSID of the first row of sTable matching sWhere. sWhere is inserted as raw SQL,
    ''' so text values must arrive already quoted, e.g. sKBBTYPECODE='AK'.
    ''' </summary>
    Private Function GetSYSID(ByVal sTable As String, ByVal sWhere As String) As Long
        'This reusable function will get the required SysID
        Dim aSysIDCmd As New OleDb.OleDbCommand
        ' -1 survives only when the query throws; a query that matches nothing gives Nothing,
        ' which converts to 0.
        GetSYSID = -1
        aSysIDCmd.CommandText = "SELECT TOP 1 SYSID FROM " & sTable & " WHERE " & sWhere
        aSysIDCmd.Connection = myDad.myOleConnection
        Try
            GetSYSID = aSysIDCmd.ExecuteScalar
        Catch ex As Exception
            s3GBCode.cMsgBox("OK", "Cancel", ex.ToString, "Problem in Select, E Code GETSYSIDX01134965", , )
        End Try
        aSysIDCmd.Dispose()
    End Function

    ''' <summary>
    ''' Sets one field on the rows matching sWhere, then stamps the modifying user when in edit mode
    ''' and restarts the inactivity countdown. sData and sWhere are concatenated as raw SQL, so
    ''' numbers pass as plain text and strings must carry their own quotes; cAvail ticked on stock
    ''' 57 produces UPDATE s3STOCKDESCRIPTION SET sINGUIDE = 1 WHERE sSTOCKID =57.
    ''' </summary>
    Private Sub UpdateData(ByVal sTable As String, ByVal sField As String, ByVal sWhere As String, ByVal sData As String)
        Dim aUpdateCmd As New OleDb.OleDbCommand


        ' Only s3STOCKSTRUCTURE writes trigger UpdateDrawings, and that call runs before the
        ' UPDATE below.
        If sTable = "s3STOCKSTRUCTURE" Then
            UpdateDrawings()
        End If

        aUpdateCmd.CommandText = "UPDATE " & sTable & " SET " & sField & " = " & sData & " WHERE " & sWhere
        aUpdateCmd.Connection = myDad.myOleConnection
        ' There is no Try here, so a failing UPDATE raises to the calling handler, and the user
        ' stamp and countdown reset are skipped.
        aUpdateCmd.ExecuteScalar()


        If SaveChanges = True Then
            UpdateUserMod()
        End If


        aUpdateCmd.Dispose()
        ' Every write restarts the countdown, so a user who keeps editing is not dropped into view
        ' mode.
        iTimeOut = iTimeOutInterval
    End Sub


    ''' <summary>
    ''' Records who last changed the current stock item by writing the user id, the date as
    ''' MM/dd/yyyy and the 24-hour time as HH:mm:ss into its s3STOCKMASTER row, then hands the id to
    ''' UpdateUserInfo. It always acts on iStockSYSCODE, not on whichever table the caller just
    ''' wrote.
    ''' </summary>
    Private Sub UpdateUserMod()
        Dim aUpdateCmd As New OleDb.OleDbCommand

        ' Str gives a leading space for non-negative numbers, which the SQL ignores; for user 4 at
        ' 15:20:05 this sets sUSERMOD= 4 and sTIMEMOD='15:20:05'.
        aUpdateCmd.CommandText = "UPDATE s3STOCKMASTER SET sUSERMOD=" & Str(myDad.UserId) & ",sDATEMOD='" & Format(Now, "MM/dd/yyyy") & "',sTIMEMOD='" & Format(Now, "HH:mm:ss") & "' WHERE SYSID=" & iStockSYSCODE.ToString

        aUpdateCmd.Connection = myDad.myOleConnection
        aUpdateCmd.ExecuteScalar()

        'RECORD USERS MODS
        UpdateUserInfo(iStockSYSCODE)
        aUpdateCmd.Dispose()
        iTimeOut = iTimeOutInterval
    End Sub

    ''' <summary>
    ''' Inserts one row from a ready-made field list and a matching value list, both concatenated as
    ''' raw SQL.
    ''' </summary>
    Private Sub InsertData(ByVal sTable As String, ByVal sFields As String, ByVal sData As String)
        Dim aInsertCmd As New OleDb.OleDbCommand
        aInsertCmd.CommandText = "INSERT INTO " & sTable & " (" & sFields & ") VALUES (" & sData & ")"
        aInsertCmd.Connection = myDad.myOleConnection

        Try
            aInsertCmd.ExecuteScalar()

            ' The stamp sits inside the Try, so it runs only after the INSERT succeeds; a failure
            ' shows the exception text instead.
            If SaveChanges = True Then
                UpdateUserMod()
            End If

        Catch ex As Exception
            s3GBCode.cMsgBox("OK", "Cancel", ex.ToString, "Problem in Insert x677534511", , )
        End Try

        aInsertCmd.Dispose()
        iTimeOut = iTimeOutInterval
    End Sub

    ''' <summary>
    ''' Deletes every row matching sWhere; a WHERE that matches nothing raises no error, so the user
    ''' is still stamped in edit mode.
    ''' </summary>
    Private Sub DELETEData(ByVal sTable As String, ByVal sWhere As String)
        Dim aDeleteCmd As New OleDb.OleDbCommand
        aDeleteCmd.CommandText = "DELETE FROM " & sTable & " WHERE " & sWhere
        aDeleteCmd.Connection = myDad.myOleConnection
        Try
            aDeleteCmd.ExecuteScalar()
            If SaveChanges = True Then
                UpdateUserMod()
            End If
        Catch ex As Exception
            s3GBCode.cMsgBox("OK", "Cancel", ex.ToString, "Problem in Delete x327324563", , )
        End Try

        aDeleteCmd.Dispose()

        iTimeOut = iTimeOutInterval
    End Sub

#End Region

    ''' <summary>
    ''' Click fires after the box has toggled, so Checked already holds the new state, which is
    ''' stored as 1 or 0 in sINGUIDE.
    ''' </summary>
    Private Sub cAvail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cAvail.Click

        Dim bValue As Integer

        If cAvail.Checked = True Then
            bValue = 1
        Else
            bValue = 0
        End If

        UpdateData("s3STOCKDESCRIPTION", "sINGUIDE", "sSTOCKID =" + iStockSYSCODE.ToString, bValue.ToString)

    End Sub


    Private Sub frmStockRecords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' Encodes the three KBB checkboxes as one code and stores the matching s3KBBTYPE SYSID on the
    ''' master row. Later tests override earlier ones: with kbb1 and kbb3 ticked the value goes K,
    ''' then A, then AK; all three give O and none gives X, so the initial na is always replaced.
    ''' kbb2_Click and kbb3_Click repeat this logic and must be kept identical.
    ''' </summary>
    Private Sub kbb1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles kbb1.Click
        Dim bValue As String
        bValue = "na"
        If kbb1.Checked = True Then
            bValue = "K"
        End If
        If kbb2.Checked = True Then
            bValue = "B"
        End If
        If kbb3.Checked = True Then
            bValue = "A"
        End If
        If kbb3.Checked = True And kbb2.Checked = True Then
            bValue = "AB"
        End If
        If kbb3.Checked = True And kbb1.Checked = True Then
            bValue = "AK"
        End If
        If kbb2.Checked = True And kbb1.Checked = True Then
            bValue = "BK"
        End If
        If kbb1.Checked = True And kbb2.Checked = True And kbb3.Checked = True Then
            bValue = "O"
        End If
        If kbb1.Checked = False And kbb2.Checked = False And kbb3.Checked = False Then
            bValue = "X"
        End If

        ' A code with no s3KBBTYPE row makes GetSYSID return 0, and that 0 is written as sKBBTYPE.
        UpdateData("s3STOCKMASTER", "sKBBTYPE", "SYSID =" + iStockSYSCODE.ToString, GetSYSID("s3KBBTYPE", "sKBBTYPECODE='" & bValue & "'"))

    End Sub

    ''' <summary>
    ''' Same encoding as kbb1_Click, run when the second box is clicked.
    ''' </summary>
    Private Sub kbb2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles kbb2.Click
        Dim bValue As String
        bValue = "na"
        If kbb1.Checked = True Then
            bValue = "K"
        End If
        If kbb2.Checked = True Then
            bValue = "B"
        End If
        If kbb3.Checked = True Then
            bValue = "A"
        End If
        If kbb3.Checked = True And kbb2.Checked = True Then
            bValue = "AB"
        End If
        If kbb3.Checked = True And kbb1.Checked = True Then
            bValue = "AK"
        End If
        If kbb2.Checked = True And kbb1.Checked = True Then
            bValue = "BK"
        End If
        If kbb1.Checked = True And kbb2.Checked = True And kbb3.Checked = True Then
            bValue = "O"
        End If
        If kbb1.Checked = False And kbb2.Checked = False And kbb3.Checked = False Then
            bValue = "X"
        End If
        UpdateData("s3STOCKMASTER", "sKBBTYPE", "SYSID =" + iStockSYSCODE.ToString, GetSYSID("s3KBBTYPE", "sKBBTYPECODE='" & bValue & "'"))
    End Sub

    ''' <summary>
    ''' Same encoding as kbb1_Click, run when the third box is clicked.
    ''' </summary>
    Private Sub kbb3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles kbb3.Click
        Dim bValue As String
        bValue = "na"
        If kbb1.Checked = True Then
            bValue = "K"
        End If
        If kbb2.Checked = True Then
            bValue = "B"
        End If
        If kbb3.Checked = True Then
            bValue = "A"
        End If
        If kbb3.Checked = True And kbb2.Checked = True Then
            bValue = "AB"
        End If
        If kbb3.Checked = True And kbb1.Checked = True Then
            bValue = "AK"
        End If
        If kbb2.Checked = True And kbb1.Checked = True Then
            bValue = "BK"
        End If
        If kbb1.Checked = True And kbb2.Checked = True And kbb3.Checked = True Then
            bValue = "O"
        End If
        If kbb1.Checked = False And kbb2.Checked = False And kbb3.Checked = False Then
            bValue = "X"
        End If
        UpdateData("s3STOCKMASTER", "sKBBTYPE", "SYSID =" + iStockSYSCODE.ToString, GetSYSID("s3KBBTYPE", "sKBBTYPECODE='" & bValue & "'"))

    End Sub

    ''' <summary>
    ''' Only in edit mode, lets the user pick a stock type, saves its SYSID to the description row,
    ''' and shows or hides the collection set frequency panel.
    ''' </summary>
    Private Sub lStockType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lStockType.Click
        If SaveChanges = True Then
            Dim lv As New ListView
            lv.Columns.Add("Description", 100, HorizontalAlignment.Center)
            ' The zero-width SysID column keeps the key out of sight while still making it
            ' readable as SubItems(1).
            lv.Columns.Add("SysID", 0, HorizontalAlignment.Center)

            Dim lvy As ListView = s3GBCode.DbPicker("Stock Type", myDad.myConnection, lv, "SELECT sTYPEdesc,SYSID FROM s3STOCKTYPES WHERE sTYPEDESC<>''")
            lv.Dispose()
            Dim i, iSavei As Integer
            iSavei = -1
            ' If several items are ticked, the highest-indexed one wins because the loop keeps
            ' overwriting iSavei; none ticked leaves -1 and nothing is saved.
            For i = 0 To lvy.Items.Count - 1
                If lvy.Items(i).Checked = True Then
                    iSavei = i
                End If
            Next
            If iSavei > -1 Then
                lStockType.Text = lvy.Items(iSavei).SubItems(0).Text
                lTYPECODE.Text = lvy.Items(iSavei).SubItems(1).Text
                ' The stock type is saved before the collection flag is read, so the new type
                ' stays stored even if that lookup fails.
                UpdateData("s3STOCKDESCRIPTION", "sSTOCKTYPE", "sSTOCKID =" + iStockSYSCODE.ToString, lTYPECODE.Text)

                'CHECK FOR COLLECTION SET FREQUENCY
                If s3GBCode.GetBool("bCOLLECTIONSET", "s3STOCKTYPES", "SYSID=" & lTYPECODE.Text, myDad) = True Then
                    ' Types flagged bCOLLECTIONSET show the frequency panel with an empty label
                    ' for the user to fill.
                    pCollSetFreq.Visible = True
                    lCollSetFreq.Text = ""
                Else
                    ' Other types have any stored frequency reset to 0, so a value kept from a
                    ' previous type does not linger.
                    UpdateData("s3STOCKDESCRIPTION", "SYSSTOCKCOLLSETFREQ", "sSTOCKID =" + iStockSYSCODE.ToString, 0)
                    'ANY OTHER ACTION (REMOVE FREQUENCY FOR OTHER TYPES)
                    pCollSetFreq.Visible = False
                    lCollSetFreq.Text = ""
                End If

            End If

            lvy.Dispose()

        End If
    End Sub


    ''' <summary>
    ''' Same picker pattern as lStockType_Click, for material type; the write goes to
    ''' s3STOCKSTRUCTURE, so UpdateData also runs UpdateDrawings.
    ''' </summary>
    Private Sub lMatType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lMatType.Click
        If SaveChanges = True Then
            Dim lv As New ListView
            lv.Columns.Add("Description", 100, HorizontalAlignment.Center)
            lv.Columns.Add("SysID", 0, HorizontalAlignment.Center)

            Dim lvy As ListView = s3GBCode.DbPicker("Material Type", myDad.myConnection, lv, "SELECT sDESCRIPTION,SYSID FROM s3MATERIALTYPE")
            lv.Dispose()
            Dim i, iSavei As Integer
            iSavei = -1
            ' The last ticked item wins, as in the stock type picker.
            For i = 0 To lvy.Items.Count - 1
                If lvy.Items(i).Checked = True Then
                    iSavei = i
                End If
            Next

            If iSavei > -1 Then
                lMatType.Text = lvy.Items(iSavei).SubItems(0).Text
                lMATTYPECODE.Text = lvy.Items(iSavei).SubItems(1).Text
                UpdateData("s3STOCKSTRUCTURE", "sMATERIALTYPE", "sSTOCKID =" + iStockSYSCODE.ToString, lMATTYPECODE.Text)
            End If
            lvy.Dispose()


        End If
    End Sub

    ''' <summary>
    ''' For each range ticked in the picker, adds a costing row for the current stock item unless
    ''' one already exists, then optionally a default supplier link and supplier cost row, then the
    ''' range levels. Ranges already present are reported and skipped, and the remaining ticked
    ''' ranges are still processed.
    ''' </summary>
    Private Sub btAddRange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAddRange.Click

        Dim lv As New ListView
        lv.Columns.Add("Description", 100, HorizontalAlignment.Center)
        ' The LIST and LEAD columns are filled by constant 0 in the query and carry those zeros
        ' into the new costing row.
        lv.Columns.Add("List", 0, HorizontalAlignment.Center)
        lv.Columns.Add("Lead Time", 0, HorizontalAlignment.Center)
        lv.Columns.Add("RANGEID", 0, HorizontalAlignment.Center)


        Dim iNewPrecord As Long
        Dim iNewPP As Long
        Dim iSuppSysID As Long
        Dim iNew_ID As Long
        Dim lvx As ListView = s3GBCode.DbPicker("Tick Ranges to Add or Click Ok to Exit", myDad.myConnection, lv, "SELECT rRANGENAME,0 as LIST,0 as LEAD,SYSID FROM s3RANGES WHERE rAVAILABLE='True' ORDER BY rRANGENAME ASC")
        If lvx.CheckedItems.Count > 0 Then
            Dim rsRanges As New ADODB.Recordset
            Try
                Dim sSQL As String = ""

                Cursor.Current = Cursors.WaitCursor
                Dim i As Integer
                For i = 0 To lvx.Items.Count - 1
                    If lvx.Items(i).Checked = True Then
                        sSQL = "SELECT * FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvx.Items(i).SubItems(3).Text
                        ' The recordset is reopened for each ticked range and closed at the end of
                        ' that iteration so the next Open can reuse the same object.
                        rsRanges.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If rsRanges.RecordCount < 1 Then
                            Dim aInsertCmd As New OleDb.OleDbCommand
                            Dim bInsertCmd As New OleDb.OleDbCommand

                            ' Each inserted row takes its SYSID from a fresh GetNewSeed value; the
                            ' costing row's seed is kept in iNewPrecord to link the supplier cost
                            ' row to it.
                            Dim myNewSeed As Long = s3GBCode.GetNewSeed(myDad)

                            iNewPrecord = myNewSeed.ToString

                            aInsertCmd.CommandText = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES (" & iNewPrecord.ToString & "," & lvx.Items(i).SubItems(1).Text & "," & iStockSYSCODE.ToString & "," & lvx.Items(i).SubItems(3).Text & "," & lvx.Items(i).SubItems(1).Text & ")"
                            aInsertCmd.Connection = myDad.myOleConnection
                            aInsertCmd.ExecuteScalar()
                            aInsertCmd.Dispose()


                            ' Only items marked as made in get an automatic supplier: the one
                            ' whose sCODE equals cnstDefCustCode, flagged as default for this
                            ' range.
                            If chkboxMadeIn.Checked = True Then
                                Dim myNewSeedP As Long = s3GBCode.GetNewSeed(myDad)
                                iNewPP = myNewSeedP.ToString


                                iSuppSysID = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", s3GBCode.cnstDefCustCode)
                                aInsertCmd.CommandText = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & iNewPP.ToString & "," & iSuppSysID.ToString & "," & lvx.Items(i).SubItems(3).Text & "," & iStockSYSCODE.ToString & ",'True')"
                                aInsertCmd.Connection = myDad.myOleConnection
                                aInsertCmd.ExecuteScalar()
                                aInsertCmd.Dispose()

                                'ADD ITEM COST TO PRODUCT LIST TABLE
                                'get SYSID
                                Dim myNewSeedi As Long = s3GBCode.GetNewSeed(myDad)
                                iNew_ID = myNewSeedi.ToString

                                ' The product code is bound through the single ? parameter while
                                ' the description goes through CheckString; costs start at 0 and
                                ' minimum order, pack size and required quantity at 1.
                                bInsertCmd.CommandText = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sREQQTY) VALUES (" & iNew_ID.ToString & "," & iSuppSysID.ToString & ",?,'" & s3GBCode.CheckString(lShortDesc.Text) & "',0,0,0,'" & Format(Now, "MM/dd/yyyy") & "'," & iNewPrecord.ToString & ",1,1,1)"
                                bInsertCmd.Parameters.AddWithValue("?", lProductCode.Text)
                                bInsertCmd.Connection = myDad.myOleConnection
                                bInsertCmd.ExecuteScalar()
                                bInsertCmd.Dispose()
                            End If


                            AddRangeLevels(iStockSYSCODE.ToString, lvx.Items(i).SubItems(3).Text)

                        Else
                            s3GBCode.cMsgBoxOK("Ok", "Cannot Add the Range " & lvx.Items(i).SubItems(0).Text & " as it is already in the list.", "Range Error", , )
                        End If

                        rsRanges.Close()

                    End If


                Next
                'REBUILD COMBO
                UpdateRANGES(iStockSYSCODE)
                ' Reached only when the loop completes; the countdown is reset and the user stamp
                ' is written whether or not SaveChanges is set.
                iTimeOut = iTimeOutInterval
                UpdateUserMod()

                ' Bought-in items get a reminder, since no supplier rows were created for them
                ' above.
                If chkboxMadeIn.Checked = False Then
                    s3GBCode.cMsgBoxOK("Ok", "Please rememeber to add relevant Supplier information for this product for the Ranges you have added.", "Bought In Item", , )
                End If
            Catch ex As Exception
                ' On any failure the open recordset is closed and a generic message shown; rows
                ' inserted for earlier ranges remain, and the range list is not rebuilt.
                If rsRanges.State = ObjectStateEnum.adStateOpen Then rsRanges.Close()
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the selected Ranges.", "Error", , )
            End Try

        End If

        lv.Dispose()
        lvx.Dispose()

        ' Restores the cursor on every path, including when no ranges were ticked.
        Cursor.Current = Cursors.Default


    End Sub

    ''' <summary>
    ''' Runs once per second in edit mode. When a write resets iTimeOut to 10 or more while the
    ''' label still shows the countdown, the test on the "Sw" prefix puts Edit Mode back.
    ''' </summary>
    Private Sub tTimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTimeOut.Tick

        iTimeOut = iTimeOut - 1

        ' Below 10 seconds the label counts down; at iTimeOut 9 it reads Switching to View Mode in
        ' 9.
        If iTimeOut < 10 Then
            lbMode.Text = "Switching to View Mode in " & iTimeOut.ToString
        End If
        If iTimeOut >= 10 And Mid(lbMode.Text, 1, 2) = "Sw" Then
            lbMode.Text = "Edit Mode"
        End If

        ' At zero the timer is stopped and view mode is entered through the same handler as the
        ' View button.
        If iTimeOut = 0 Then
            tTimeOut.Stop()
            btView_Click(btView, e)
        End If


    End Sub


End Class
