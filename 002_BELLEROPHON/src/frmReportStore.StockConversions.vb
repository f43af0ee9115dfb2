' Runs one-off data conversions and clean-ups from buttons on this form, using the shared myDad
' connections. Before changing data, the handlers for buttons 4, 5, 6 and 8 copy each affected
' table into a new table named after the source plus the current day and minute. Each data handler
' then reads its driving rows through an ADO keyset recordset and issues per-row SQL through one
' OleDbCommand. The product code conversion makes three passes, in order, over the same recordset:
' it moves clashing codes aside, renames codes using the backup as the reference, then adds
' routing to the renamed items. Progress goes to a status label, and the code conversion also logs
' to a list view that can be copied to the clipboard.
Imports System.Data.OleDb
Partial Public Class frmReportStore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes duplicate location-level rows for stock of the type code in TextBox1 and the colour
    ''' in cboxCol, keeping one row per stock and colour pair. Nothing happens when TextBox1 is
    ''' blank, and a colour that resolves to 0 stops before any backup is made.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Trim(TextBox1.Text) <> "" Then
            ' The colour name is resolved to its SYSID and kept in lblCOLID, whose text later goes
            ' straight into the query; the text "0" is treated as no match.
            lblCOLID.Text = CStr(GetID("SYSID", "s3COLOURS", "cNAME='" & CheckString(cboxCol.Text) & "'", myDad))
            If lblCOLID.Text <> "0" Then
                Dim iDelCount As Integer
                Dim SA As String
                Dim rsAZ As New ADODB.Recordset
                Cursor.Current = Cursors.WaitCursor
                Dim cmdAZ As New OleDbCommand
                cmdAZ.Connection = myDad.myOleConnection
                SA = ""
                iDelCount = 0

                ' The whole table is copied before any delete so removed rows can be recovered.
                ' The name only changes once a minute, so a second run within the same minute
                ' targets a table name that already exists.
                SA = "SELECT * INTO s3STOCKLOCLEVEL_" & Format(Now(), "ddMMyyyy_HHmm").ToString & " FROM s3STOCKLOCLEVEL"
                cmdAZ.CommandText = SA
                ' ExecuteScalar is used only to run the statement; its result is discarded.
                cmdAZ.ExecuteScalar()

                ' Lists the stock and colour pairs to trim. LOC counts the location rows for each
                ' pair, the count subquery in the WHERE keeps only pairs with more than one row,
                ' and DISTINCT collapses the join fan-out to one row per pair.
                SA = "SELECT DISTINCT s3STOCKDESCRIPTION.sOURCODE, s3STOCKTYPES.sTYPECODE, s3COLOURS.cNAME, "
                SA &= "(SELECT     COUNT(SYSID) AS Expr1 "
                SA &= "FROM s3STOCKLOCLEVEL "
                SA &= "WHERE      (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sCOLOURID = s3STOCKCOLOURS.SYSID)) AS LOC, s3STOCKLOCLEVEL_1.sSTOCKID, "
                SA &= "s3STOCKLOCLEVEL_1.sCOLOURID "
                SA &= "FROM         s3STOCKLEVELS INNER JOIN "
                SA &= "s3STOCKLOCLEVEL AS s3STOCKLOCLEVEL_1 ON s3STOCKLEVELS.sCOLOURID = s3STOCKLOCLEVEL_1.sCOLOURID RIGHT OUTER JOIN "
                SA &= "s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID LEFT OUTER JOIN "
                SA &= "s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID RIGHT OUTER JOIN "
                SA &= "s3STOCKDESCRIPTION ON s3STOCKCOLOURS.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                SA &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                SA &= "WHERE     (s3STOCKTYPES.sTYPECODE = '" & Replace(TextBox1.Text, "'", "''") & "') AND (s3STOCKLOCLEVEL_1.SYSID IS NOT NULL) AND "
                SA &= "((SELECT     COUNT(SYSID) AS Expr1 "
                SA &= "FROM         s3STOCKLOCLEVEL AS s3STOCKLOCLEVEL_2 "
                SA &= "WHERE     (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sCOLOURID = s3STOCKCOLOURS.SYSID)) > 1) AND s3colours.sysid=" & lblCOLID.Text
                SA &= " ORDER BY s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME"

                ' The keyset cursor gives a real RecordCount, which the emptiness check below
                ' relies on.
                rsAZ.Open(SA, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rsAZ.RecordCount > 0 Then
                    rsAZ.MoveFirst()

                    Do While rsAZ.EOF = False
                        ' Deletes LOC minus one rows for the pair, taking the highest SYSIDs
                        ' first, so the lowest SYSID survives. For example, LOC 3 with SYSIDs 10,
                        ' 15 and 22 gives TOP (2), which deletes 22 and 15 and keeps 10.
                        SA = "DELETE FROM s3STOCKLOCLEVEL "
                        SA &= "WHERE (SYSID IN "
                        SA &= "(SELECT TOP (" & (rsAZ.Fields("LOC").Value - 1).ToString & ") SYSID "
                        SA &= "FROM s3STOCKLOCLEVEL AS s3STOCKLOCLEVEL_1 "
                        SA &= "WHERE (sSTOCKID = " & rsAZ.Fields("sSTOCKID").Value.ToString & ") AND (sCOLOURID = " & rsAZ.Fields("sCOLOURID").Value.ToString & ") "
                        SA &= "ORDER BY SYSID DESC))"

                        cmdAZ.CommandText = SA
                        ' Adds the rows actually deleted, which the final message reports.
                        iDelCount += cmdAZ.ExecuteNonQuery
                        rsAZ.MoveNext()
                    Loop

                End If
                rsAZ.Close()
                Cursor.Current = Cursors.Default

                cMsgBoxOK("Ok", iDelCount.ToString & " Locations Deleted.", "Complete", False, False)
            Else
                cMsgBoxOK("Ok", "The colour you have chosen is not valid. Please re-try.", "Information", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the sub type of products from agTEMPSUBTYPECONV rows, each holding a product CODE and a
    ''' SUBCODE, after backing up s3STOCKDESCRIPTION. It runs only when the first ("Yes") button of
    ''' the prompt returns vbOK.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If cMsgBox("Yes", "No", "Begin Sub Type Conversion?", "Confirm", False, False) = vbOK Then
            lblStat.Visible = True
            Cursor.Current = Cursors.WaitCursor

            Dim SA As String
            Dim iUpCount, iErrorCount As Integer
            Dim iCount As Integer
            Dim rsAZ As New ADODB.Recordset
            Dim cmdAZ As New OleDbCommand
            cmdAZ.Connection = myDad.myOleConnection
            SA = ""
            iUpCount = 0
            Dim lStockID, lSTID As Long
            lStockID = 0
            lSTID = 0
            iErrorCount = 0
            iCount = 1


            lblStat.Text = "Backing up table s3STOCKDESCRIPTION..."
            lblStat.Update()

            SA = "SELECT * INTO s3STOCKDESCRIPTION_" & Format(Now(), "ddMMyyyy_HHmm").ToString & " FROM s3STOCKDESCRIPTION"
            cmdAZ.CommandText = SA
            cmdAZ.ExecuteScalar()

            SA = "SELECT * FROM agTEMPSUBTYPECONV"
            rsAZ.Open(SA, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsAZ.RecordCount > 0 Then
                rsAZ.MoveFirst()

                Do While rsAZ.EOF = False

                    ' Both codes are resolved to ids, and 0 from either lookup means not found.
                    ' SUBCODE is appended to "" so a null field becomes an empty string before
                    ' quoting.
                    lStockID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & CheckString(rsAZ.Fields("CODE").Value) & "'", myDad)
                    lSTID = GetID("SYSSTOCKSUBTYPES", "agSTOCKSUBTYPES", "sCODE='" & Replace(rsAZ.Fields("SUBCODE").Value & "", "'", "''") & "'", myDad)

                    ' A row counts as one error if either lookup fails or the update throws; a
                    ' failed update does not stop the loop.
                    If lStockID <> 0 And lSTID <> 0 Then
                        'So UPDATE
                        SA = "UPDATE s3STOCKDESCRIPTION SET SYSSTOCKSUBTYPES=" & lSTID.ToString() & " WHERE sSTOCKID=" & lStockID.ToString
                        cmdAZ.CommandText = SA
                        Try
                            ' Adds the rows affected, so an update that matches no rows adds
                            ' nothing and is not counted as an error.
                            iUpCount += cmdAZ.ExecuteNonQuery
                        Catch ex As Exception
                            iErrorCount += 1
                        End Try
                    Else
                        iErrorCount += 1
                    End If

                    ' Shows progress as position of total, for example "3 of 40".
                    lblStat.Text = iCount.ToString & " of " & rsAZ.RecordCount.ToString
                    lblStat.Update()

                    rsAZ.MoveNext()
                    iCount += 1
                Loop
            End If
            rsAZ.Close()
            Cursor.Current = Cursors.Default
            lblStat.Visible = False

            cMsgBoxOK("Ok", iUpCount.ToString & " Products Updated. " & iErrorCount.ToString + " Errors.", "Complete", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Converts product codes using agBREMACODES (CODE, NEWCODE, ROUTING) in three passes over one
    ''' recordset, logging each step to lvProdConv. Backups of s3STOCKDESCRIPTION and s3STOCKROUTING
    ''' come first.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If cMsgBox("Yes", "No", "Are you sure you want to run the conversion now?", "Please Confirm", False, False) = vbOK Then
            Cursor.Current = Cursors.WaitCursor
            lvProdConv.Items.Clear()

            Dim rsIXDETRA As New ADODB.Recordset
            Dim cmd1 As New OleDbCommand
            cmd1.Connection = myDad.myOleConnection
            Dim SA, sNewCode, sOldCode, sRouter, sBackup As String
            Dim iCount, iOK, iError As Integer
            Dim lSTOCKID, lRouterID, lStageID As Long
            sNewCode = ""
            sOldCode = ""
            sRouter = ""
            iCount = 1
            iOK = 0
            iError = 0
            lSTOCKID = 0
            lRouterID = 0
            lStageID = 0

            lblStatus.Text = "Making backups of tables..."
            lblStatus.Update()
            AddLVItem(lvProdConv, "Making backups of tables...")

            ' The description backup's name is kept because pass two reads the pre-conversion
            ' codes from that table.
            sBackup = "s3STOCKDESCRIPTION_" & Format(Now(), "ddMMyyyy_HHmm").ToString
            SA = "SELECT * INTO " & sBackup & " FROM s3STOCKDESCRIPTION"
            cmd1.CommandText = SA
            cmd1.ExecuteScalar()

            SA = "SELECT * INTO s3STOCKROUTING_" & Format(Now(), "ddMMyyyy_HHmm").ToString & " FROM s3STOCKROUTING"
            cmd1.CommandText = SA
            cmd1.ExecuteScalar()

            AddLVItem(lvProdConv, "Done.")
            AddLVItem(lvProdConv, "Start of New Code exist check...")

            ' Pass one must finish before pass two. Any item already holding a NEWCODE is moved
            ' aside to DIS plus its code and unpublished, so the rename below does not give two
            ' items the same sOURCODE; an item whose own code a row renames is left to that rename.
            SA = "SELECT * FROM agBREMACODES ORDER BY CODE ASC"
            rsIXDETRA.Open(SA, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsIXDETRA.RecordCount > 0 Then
                rsIXDETRA.MoveFirst()

                Do While rsIXDETRA.EOF = False
                    ' sOldCode holds the row's NEWCODE, the code that an unrelated item may
                    ' already carry.
                    sOldCode = rsIXDETRA.Fields("NEWCODE").Value

                    ' Finds an item already coded as NEWCODE whose code is not itself a CODE in
                    ' the table. For example, with a row A1 to B7 and no row whose CODE is B7, an
                    ' item coded B7 becomes DISB7; if another row has CODE B7, that item is
                    ' skipped here and renamed in pass two.
                    SA = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(sOldCode, "'", "''") & "' AND sOURCODE NOT IN (SELECT CODE FROM agBREMACODES WHERE CODE IS NOT NULL)"
                    cmd1.CommandText = SA

                    cmd1.Connection = myDad.myOleConnection
                    ' A zero result means no clashing item was found.
                    lSTOCKID = FixNullInt(cmd1.ExecuteScalar)

                    If lSTOCKID <> 0 Then
                        ' Reads back the found item's code, which matches sOldCode, to build the
                        ' DIS name and the log text.
                        sNewCode = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & lSTOCKID.ToString, myDad)

                        'Rename the existing code with a DIS 
                        SA = "UPDATE s3STOCKDESCRIPTION SET sOURCODE= 'DIS" & Replace(sNewCode, "'", "''") & "', sPUBLISH='False' WHERE sSTOCKID=" & lSTOCKID.ToString
                        cmd1.CommandText = SA
                        Try
                            cmd1.ExecuteScalar()
                            AddLVItem(lvProdConv, "Code: " & sNewCode & " was replaced with DIS" & sNewCode & " and Un-Published.")
                            iOK += 1
                        Catch ex As Exception
                            iError += 1
                            AddLVItem(lvProdConv, "ERROR replacing code " & sNewCode & " and setting as Un-Published.")
                        End Try
                    End If

                    lblStatus.Text = "Status: Checking New Code exists " & iCount.ToString & " of " & rsIXDETRA.RecordCount.ToString
                    lblStatus.Update()

                    iCount += 1
                    rsIXDETRA.MoveNext()
                Loop
                AddLVItem(lvProdConv, iOK.ToString & " codes were replaced. " & iError.ToString & " errors.")
            End If

            AddLVItem(lvProdConv, "Start of renaming existing codes to the new codes...")
            ' Rewinds for the second pass. MoveFirst is skipped on an empty recordset, where ADO
            ' would raise an error, and the loop then sees EOF and does nothing.
            If rsIXDETRA.RecordCount > 0 Then rsIXDETRA.MoveFirst()
            iError = 0
            iOK = 0
            iCount = 1

            Do While rsIXDETRA.EOF = False
                sNewCode = rsIXDETRA.Fields("NEWCODE").Value
                ' Each row renames the item that held its CODE before the conversion (in the backup
                ' above), so an item renamed by an earlier row in this pass is not renamed again.
                SA = "UPDATE s3STOCKDESCRIPTION SET sOURCODE='" & Replace(sNewCode, "'", "''") & "' WHERE sSTOCKID IN (SELECT sSTOCKID FROM " & sBackup & " WHERE sOURCODE='" & Replace(rsIXDETRA.Fields("CODE").Value & "", "'", "''") & "')"
                cmd1.CommandText = SA
                Try
                    ' iOK counts statements that ran without error, not rows changed, so a CODE
                    ' that matched no item is still logged as renamed.
                    cmd1.ExecuteScalar()
                    AddLVItem(lvProdConv, "Code " & rsIXDETRA.Fields("CODE").Value & " was renamed to " & sNewCode)
                    iOK += 1
                Catch ex As Exception
                    iError += 1
                    AddLVItem(lvProdConv, "ERROR renaming code " & rsIXDETRA.Fields("CODE").Value & " to " & sNewCode)
                End Try

                lblStatus.Text = "Status: Renaming Code " & iCount.ToString & " of " & rsIXDETRA.RecordCount.ToString
                lblStatus.Update()

                iCount += 1
                rsIXDETRA.MoveNext()
            Loop
            AddLVItem(lvProdConv, iOK.ToString & " codes renamed. " & iError.ToString & " errors.")

            AddLVItem(lvProdConv, "Start of adding routing to the new codes...")
            ' The third pass rewinds the same way and finds items by their new code, so it depends
            ' on pass two having run first.
            If rsIXDETRA.RecordCount > 0 Then rsIXDETRA.MoveFirst()
            iError = 0
            iOK = 0
            iCount = 1
            Do While rsIXDETRA.EOF = False
                sNewCode = rsIXDETRA.Fields("NEWCODE").Value
                sRouter = rsIXDETRA.Fields("ROUTING").Value
                lSTOCKID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(sNewCode, "'", "''") & "'", myDad)
                lStageID = GetID("SYSID", "s3ROUTESTAGES", "rROUTECODE='" & Replace(sRouter, "'", "''") & "'", myDad)

                ' Both ids must be found. Otherwise one error is counted, even when both messages
                ' below are logged.
                If lStageID <> 0 And lSTOCKID <> 0 Then
                    'Add the routing
                    SA = "SELECT SYSID FROM s3STOCKROUTING WHERE sSTOCKID=" & lSTOCKID.ToString & " AND sSTAGE=" & lStageID.ToString
                    cmd1.CommandText = SA
                    ' An existing routing row for this stock and stage turns the row into a no-op,
                    ' so rerunning the conversion does not duplicate routes.
                    lRouterID = FixNullInt(cmd1.ExecuteScalar)

                    If lRouterID = 0 Then
                        ' Inserts a routing row with the current time as month/day/year text and a
                        ' SYSID taken from GetNewSeed rather than generated by the database.
                        SA = "INSERT INTO s3STOCKROUTING (sSTOCKID,sSTAGE,sTIME,SYSID) VALUES ("
                        SA &= lSTOCKID.ToString & ","
                        SA &= lStageID.ToString & ",'"
                        SA &= Format(Now(), "MM/dd/yyyy HH:mm") & "',"
                        SA &= GetNewSeed(myDad).ToString & ")"
                        cmd1.CommandText = SA
                        Try
                            cmd1.ExecuteScalar()
                            AddLVItem(lvProdConv, sRouter & " route added to a " & sNewCode)
                            iOK += 1
                        Catch ex As Exception
                            iError += 1
                            AddLVItem(lvProdConv, "ERROR adding routing to a " & sNewCode)
                        End Try
                    Else
                        AddLVItem(lvProdConv, sRouter & " routing exists for a " & sNewCode)
                    End If
                Else
                    iError += 1
                    If lStageID = 0 Then AddLVItem(lvProdConv, "ERROR adding routing to a " & sNewCode & " the route does not exist.")
                    If lSTOCKID = 0 Then AddLVItem(lvProdConv, "ERROR adding routing to a " & sNewCode & " the stock item does not exist.")
                End If

                lblStatus.Text = "Status: Adding/Checking routing for Code " & iCount.ToString & " of " & rsIXDETRA.RecordCount.ToString
                lblStatus.Update()

                iCount += 1
                rsIXDETRA.MoveNext()
            Loop
            AddLVItem(lvProdConv, iOK.ToString & " routes added. " & iError.ToString & " errors.")

            rsIXDETRA.Close()
            Cursor.Current = Cursors.Default

            cMsgBoxOK("Ok", "Complete. Please review the list for any errors.", "Done", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Appends a line to the log list and scrolls it into view. After Add the count is at least
    ''' one, so the index is never negative.
    ''' </summary>
    Private Sub AddLVItem(ByVal myListView As System.Windows.Forms.ListView, ByVal sText As String)
        myListView.Items.Add(sText)
        myListView.EnsureVisible(myListView.Items.Count - 1)
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Hands the conversion log list to CopyListViewToClipboard.
        CopyListViewToClipboard(lvProdConv)
    End Sub

    ''' <summary>
    ''' Makes sure each customer has a default invoice address, after backing up s3CUSTOMERADDRESSES
    ''' and without a confirmation prompt. Customers that already have an address with
    ''' DEFINVOICE='True' are left alone; otherwise the INVOICE='Y' address with the highest SYSID
    ''' becomes the default.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Cursor.Current = Cursors.WaitCursor

        Dim SA As String = ""
        Dim rsCUS As New ADODB.Recordset
        Dim rsAD As New ADODB.Recordset
        Dim cmdAD As New OleDb.OleDbCommand
        cmdAD.Connection = myDad.myOleConnection
        Dim iCount As Integer = 1

        SA = "SELECT * INTO s3CUSTOMERADDRESSES_" & Format(Now(), "ddMMyyyy_HHmm").ToString & " FROM s3CUSTOMERADDRESSES"
        cmdAD.CommandText = SA
        cmdAD.ExecuteScalar()

        SA = "SELECT SYSID FROM s3CUSTOMER ORDER BY SYSID ASC"
        rsCUS.Open(SA, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If rsCUS.RecordCount > 0 Then
            rsCUS.MoveFirst()

            Do While rsCUS.EOF = False

                'Get the default invoice address if it exists
                SA = "SELECT TOP 1 SYSID FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID = " & rsCUS.Fields("SYSID").Value.ToString & " AND DEFINVOICE='True'"
                cmdAD.CommandText = SA

                ' A zero result means the customer has no default invoice address.
                If FixNullInt(cmdAD.ExecuteScalar) = 0 Then
                    'The default invoice is not set so find a valid invoice address
                    SA = "SELECT * FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID = " & rsCUS.Fields("SYSID").Value.ToString & " AND INVOICE='Y' ORDER BY SYSID DESC"
                    rsAD.Open(SA, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If rsAD.RecordCount > 0 Then
                        rsAD.MoveFirst()
                        ' For example, with addresses 40 and 52 both INVOICE='Y' and neither
                        ' default, 52 is set True and then 40 is set False. A customer with no
                        ' invoice address is not changed.
                        SA = "UPDATE s3CUSTOMERADDRESSES SET DEFINVOICE='True' WHERE SYSID=" & rsAD.Fields("SYSID").Value.ToString & " AND CUSTOMERID=" & rsCUS.Fields("SYSID").Value.ToString & " AND INVOICE='Y'"
                        cmdAD.CommandText = SA
                        cmdAD.ExecuteScalar()
                        SA = "UPDATE s3CUSTOMERADDRESSES SET DEFINVOICE='False' WHERE SYSID<>" & rsAD.Fields("SYSID").Value.ToString & " AND CUSTOMERID=" & rsCUS.Fields("SYSID").Value.ToString & " AND INVOICE='Y'"
                        cmdAD.CommandText = SA
                        cmdAD.ExecuteScalar()
                    End If
                    ' rsAD is reused for every customer, so it must be closed before the next
                    ' Open; it is opened, and closed, only on this branch.
                    rsAD.Close()
                End If

                lblStat.Text = "Customer " & iCount.ToString & " of " & rsCUS.RecordCount.ToString
                lblStat.Update()

                iCount += 1
                rsCUS.MoveNext()
            Loop
        End If
        rsCUS.Close()

        Cursor.Current = Cursors.Default
        cMsgBoxOK("Ok", "Addresses Updated.", "Complete", False, False)
    End Sub

    ''' <summary>
    ''' Rebuilds agDISPROUTETYPES from the rKIT, rBED and rBATH flags on s3DISPROUTES, adding one
    ''' row per flag set. Each row links the route SYSID to the order type level whose lDESC is
    ''' KITCHEN, BEDROOM or BATHROOM; for example, route 12 with rKIT and rBATH set gives two rows.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Cursor.Current = Cursors.WaitCursor

        Dim SA As String = ""
        Dim cmd1 As New OleDbCommand
        cmd1.Connection = myDad.myOleConnection
        Dim rsTemp As New ADODB.Recordset


        ' Empties the table first so the result reflects only the current flags. No copy of the
        ' old rows is made here, and there is no prompt or completion message.
        SA = "TRUNCATE TABLE agDISPROUTETYPES"
        cmd1.CommandText = SA
        cmd1.ExecuteScalar()

        SA = "SELECT * FROM s3DISPROUTES"
        rsTemp.Open(SA, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rsTemp.RecordCount > 0 Then
            rsTemp.MoveFirst()
            Do While rsTemp.EOF = False
                If rsTemp.Fields("rKIT").Value = True Then
                    SA = "INSERT INTO agDISPROUTETYPES (SYSDISPROUTETYPES,iROUTEID,iORDLVL1ID) VALUES ("
                    ' Each row's key comes from GetNewSeed, and the level id is looked up again
                    ' for every insert.
                    SA &= GetNewSeed(myDad).ToString & ","
                    SA &= rsTemp.Fields("SYSID").Value.ToString & ","
                    SA &= GetID("SYSID", "s3ORDERTYPELEVEL1", "lDESC='KITCHEN'", myDad).ToString & ")"
                    cmd1.CommandText = SA
                    cmd1.ExecuteScalar()
                End If

                If rsTemp.Fields("rBED").Value = True Then
                    SA = "INSERT INTO agDISPROUTETYPES (SYSDISPROUTETYPES,iROUTEID,iORDLVL1ID) VALUES ("
                    SA &= GetNewSeed(myDad).ToString & ","
                    SA &= rsTemp.Fields("SYSID").Value.ToString & ","
                    SA &= GetID("SYSID", "s3ORDERTYPELEVEL1", "lDESC='BEDROOM'", myDad).ToString & ")"
                    cmd1.CommandText = SA
                    cmd1.ExecuteScalar()
                End If

                If rsTemp.Fields("rBATH").Value = True Then
                    SA = "INSERT INTO agDISPROUTETYPES (SYSDISPROUTETYPES,iROUTEID,iORDLVL1ID) VALUES ("
                    SA &= GetNewSeed(myDad).ToString & ","
                    SA &= rsTemp.Fields("SYSID").Value.ToString & ","
                    SA &= GetID("SYSID", "s3ORDERTYPELEVEL1", "lDESC='BATHROOM'", myDad).ToString & ")"
                    cmd1.CommandText = SA
                    cmd1.ExecuteScalar()
                End If


                rsTemp.MoveNext()
            Loop
        End If
        rsTemp.Close()

        Cursor.Current = Cursors.Default
    End Sub

End Class
