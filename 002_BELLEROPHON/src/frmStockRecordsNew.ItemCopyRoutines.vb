' Bulk-edits and copies stock-item data for the stock records form by sending SQL through myDad,
' reading with ADO recordsets and writing with OleDb commands. LiftCost2 shifts one costing column
' for every range in myRangesCollection, limited to a single product type. CopyColours and
' CopyRoute empty a target item's colour/level rows or routing rows, then refill them from a
' source item. copyStructure copies route-work rows, adds any routing rows the copied work needs
' (checking each with hasRouting) and refreshes the structure page. The remaining handlers switch
' ribbon groups and search the bill of materials for the parents of a typed stock code; every new
' row key in the file comes from GetNewSeed.
Imports System.Data.OleDb
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports System.Data
Imports ADODB


Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
#Region " Variables "

#End Region

#Region "Range Properties"
    ''' <summary>
    ''' Loops over the range names in myRangesCollection and resolves each one to its SYSID. For
    ''' each range it reads that range's costing rows whose stock item has type pProdType, then
    ''' sends one UPDATE per row of the form "myField = myField addSub (change)". Both myField and
    ''' addSub are pasted into the SQL as they stand, so they must be a real column name and an SQL
    ''' arithmetic operator.
    ''' </summary>
    Private Sub LiftCost2(ByVal myField As String, ByVal addSub As String, ByVal pProdType As Int64)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim rangeID As Int32
        Dim rangeNo As Int16
        Dim priceChange As Double
        Dim myCommand As OleDbCommand
        Dim myUPCommand As OleDbCommand
        Dim rsRanges As ADODB.Recordset
        Dim rsNo As Int32
        Dim SQL As String

        ' CShort limits the count to 32767 ranges. The loop starts at 1 because the collection is
        ' indexed from 1.
        Dim loopcount As Int16 = CShort(myRangesCollection.Count)

        For rangeNo = 1 To loopcount
            ' Doubling single quotes keeps range names that contain apostrophes valid inside the
            ' SQL literal.
            rangeID = GetID("SYSID", "S3RANGES", "RRANGENAME = '" & Replace(CStr(myRangesCollection(rangeNo)), "'", "''") & "'", myDad)
            myCommand = New OleDbCommand
            rsRanges = New ADODB.Recordset
            myUPCommand = New OleDbCommand
            rsNo = 0
            SQL = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID=" & rangeID.ToString & " and sSTOCKID IN (SELECT sSTOCKID from s3STOCKDESCRIPTION WHERE sSTOCKTYPE=" & pProdType.ToString & ") "
            ' A keyset cursor is used so that RecordCount returns the real row count, which sizes
            ' the progress bar. A forward-only ADO cursor reports -1 instead.
            rsRanges.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If rsRanges.RecordCount > 0 Then
                rsRanges.MoveFirst()
                pbCopy.Properties.Minimum = 0
                ' The bar is reset for every range, so it shows progress within the current range
                ' only, not across all of them.
                pbCopy.Properties.Maximum = rsRanges.RecordCount
                pbCopy.Position = 0
                While Not rsRanges.EOF
                    'PERC or AMOUNT?
                    If brRRdGrp.EditValue = "Perc" Then
                        'PERCENTAGE
                        priceChange = (rsRanges.Fields(myField).Value / 100) * brRangesPriceChange2.EditValue
                        If chRouteRoundPrice.EditValue = True Then
                            priceChange = Math.Round(priceChange, 0)
                        Else
                            priceChange = Math.Round(priceChange, 2)
                        End If
                    Else
                        'ABSOLUTE
                        priceChange = brRangesPriceChange2.EditValue
                    End If
                    ' InvariantCulture forces a dot as the decimal separator on any locale. The
                    ' parentheses keep a negative change valid after the operator, for example
                    ' "-(-2.5)".
                    SQL = "UPDATE s3STOCKRANGECOSTING SET " & myField & "=" & myField & addSub & "(" & priceChange.ToString(System.Globalization.CultureInfo.InvariantCulture) & ") WHERE  SYSID=" & rsRanges.Fields("SYSID").Value.ToString
                    myUPCommand.Connection = myDad.myOleConnection
                    myUPCommand.CommandText = SQL
                    Try
                        ' A failing row only produces a message and the loop goes on. A range can
                        ' therefore end up partly updated, with one message for each row that
                        ' failed.
                        myUPCommand.ExecuteScalar()
                    Catch myerror As Exception
                        cMsgBoxOK("Ok", "Error changing the price for '" & CStr(myRangesCollection(rangeNo)) & "'", "Error", False, False)
                    End Try
                    pbCopy.Position += 1
                    rsRanges.MoveNext()
                End While
            End If
            ' The recordset is closed after each range, and new command and recordset objects are
            ' created on the next pass.
            rsRanges.Close()
        Next
        pbCopy.Position = 0
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

    ''' <summary>
    ''' For each source colour, inserts a colour row with cost 0 and a stock-level row with max
    ''' level 99 and every other quantity 0. The level row's sCOLOURID holds myID, the SYSID of the
    ''' colour row inserted just before it, not the source sCOLOURID.
    ''' </summary>
    Private Sub CopyColours(ByVal copyFrom As Int64, ByVal copyTo As Int64)
        ' COPY THE COLOURS AND LEVELS BALANCES FROM ONE ITEM TO ANOTHER
        Dim MyComm As OleDbCommand

        Dim sql As String

        'FIRST DELETE ANY EXISTING COLOUR COSTINGS 
        sql = "DELETE from s3STOCKCOLOURS where sstockid = " & copyTo.ToString
        MyComm = New OleDbCommand
        MyComm.Connection = myDad.myOleConnection
        MyComm.CommandText = sql
        MyComm.ExecuteScalar()

        'DELETE ANY EXISTING STOCK LEVELS
        sql = "DELETE from s3STOCKLEVELS where sstockid = " & copyTo.ToString
        MyComm.Connection = myDad.myOleConnection
        MyComm.CommandText = sql
        MyComm.ExecuteScalar()

        Dim rs As Recordset
        rs = New Recordset
        sql = "SELECT * from s3STOCKCOLOURS where sSTOCKID=" & copyFrom.ToString
        rs.ActiveConnection = myDad.myConnection
        rs.Open(sql)
        Dim cmComm2 As OleDbCommand
        Dim myID As String
        Dim mysql As String
        Dim curid As Long
        Try
            If rs.EOF = False Then
                rs.MoveFirst()
                While rs.EOF = False
                    cmComm2 = New OleDbCommand
                    ' Each source colour takes two new seeds: one for the colour row and one for
                    ' its level row.
                    curid = GetNewSeed(myDad)
                    myID = curid.ToString
                    mysql = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID,sCOST) VALUES (" & myID & "," & copyTo.ToString & "," & rs.Fields("sCOLOURID").Value.ToString & ",0.0)"
                    cmComm2.Connection = myDad.myOleConnection
                    cmComm2.CommandText = mysql
                    cmComm2.ExecuteScalar()

                    mysql = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sLOCATION,sUNALLOCATED) VALUES (" & CStr(GetNewSeed(myDad)) & "," & copyTo.ToString & "," & myID & ",99,0,0,0,0,0,0)"
                    cmComm2.Connection = myDad.myOleConnection
                    cmComm2.CommandText = mysql
                    cmComm2.ExecuteScalar()

                    rs.MoveNext()
                End While
            End If

            rs.Close()
        Catch err As Exception
            ' The state check stops Close from being called on a recordset that never opened or is
            ' already closed.
            If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            cMsgBoxOK("Ok", "Error in colour copy", "Error", True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the target already has route work, which leaves its routing untouched. It
    ''' also returns False, by default, after Exit Function when an insert fails. It returns True
    ''' otherwise, including when the source has no routing, in which case the target is simply left
    ''' empty.
    ''' </summary>
    Private Function CopyRoute(ByVal copyFrom As Int64, ByVal copyTo As Int64) As Boolean
        Dim MyComm As OleDbCommand

        Dim sql As String

        'IF THE ITEM BEING COPIED TO ALREADY HAS A ROUTE SETUP, SHOULDN'T COPY THE ROUTING OVER AS THIS WILL PROBABLY BREAK THE SYSTEM

        MyComm = New OleDbCommand
        MyComm.Connection = myDad.myOleConnection
        ' COUNT(STARTX) counts the target's rows in AGSTOCKSTRUCTURE that have a non-null STARTX.
        ' The "> 0" test compares the returned Object by late binding.
        MyComm.CommandText = "SELECT COUNT(STARTX) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & copyTo
        If MyComm.ExecuteScalar > 0 Then
            'TELL USER TO DELETE THE ROUTE SETUP FROM THE ROUTE TAB BEFORE WORKING THE ROUTING
            cMsgBoxOK("OK", "The item whose routing you are replacing has some work relating to a route setup, please remove this work before copying routing information", "Routing Work", True, True)
            Return False
        End If


        'FIRST DELETE ANY EXISTING ROUTING
        sql = "DELETE from s3STOCKROUTING where sstockid=" & copyTo.ToString
        MyComm.CommandText = sql
        MyComm.ExecuteScalar()

        Dim rs As Recordset
        rs = New Recordset
        sql = "SELECT * from s3STOCKROUTING where sSTOCKID=" & copyFrom.ToString
        rs.ActiveConnection = myDad.myConnection
        rs.Open(sql)
        If rs.EOF = False Then
            Dim cmComm2 As OleDbCommand
            Dim mysql As String
            Try
                rs.MoveFirst()
                While rs.EOF = False
                    cmComm2 = New OleDbCommand
                    ' sTIME is written as a quoted month-first text literal. ORDER is bracketed
                    ' because it is an SQL reserved word.
                    mysql = "INSERT INTO s3STOCKROUTING (SYSID,sSTOCKID,sSTAGE,sTIME,[ORDER]) VALUES (" & CStr(GetNewSeed(myDad)) & "," & copyTo.ToString & "," & rs.Fields("sSTAGE").Value.ToString & ",'" & Format(rs.Fields("sTIME").Value, _
                       "MM/dd/yyyy HH:mm:ss") & "', " & FixNullInt(rs.Fields("ORDER").Value) & ")"
                    cmComm2.Connection = myDad.myOleConnection
                    cmComm2.CommandText = mysql
                    cmComm2.ExecuteScalar()
                    rs.MoveNext()
                End While
            Catch err As Exception
                ' Rows inserted before the failure stay in place, and the function ends with its
                ' default False.
                rs.Close()
                cMsgBoxOK("Ok", "Error in route copy", "Error", True, False)
                Exit Function
            End Try
        End If
        rs.Close()
        Return True
    End Function
    ''' <summary>
    ''' True when the stock item has at least one routing row whose SSTAGE equals routeID.
    ''' copyStructure passes a SYSROUTEID here, so route IDs and stages share one value space.
    ''' </summary>
    Public Function hasRouting(ByVal routeID As Integer, ByVal stockID As Integer) As Boolean
        ' IF THE PRODUCT HAS ROUTE WORK, THEN RETURN TRUE
        Dim MyComm As OleDbCommand
        MyComm = New OleDbCommand
        MyComm.Connection = myDad.myOleConnection
        MyComm.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKROUTING WHERE SSTOCKID = " & stockID & " AND SSTAGE = " & routeID

        If FixNullInt(MyComm.ExecuteScalar) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The return value is inverted: True means an error was reported or there was no source item,
    ''' and False means success. False also covers the case where nothing was copied, which falls
    ''' through to the end without a Return. bWorkOnly set to True skips the frmStructure copy; it
    ''' is declared ByRef but is never assigned.
    ''' </summary>
    Public Function copyStructure(ByVal copyID As Integer, ByVal stockID As Integer, Optional ByRef bWorkOnly As Boolean = False) As Boolean
        Dim sSQL As String = ""
        Dim MyComm As OleDbCommand
        MyComm = New OleDbCommand
        MyComm.Connection = myDad.myOleConnection
        Dim copyRS As New ADODB.Recordset
        Dim bRouteTab As Boolean = False
        copyRS.ActiveConnection = myDad.myConnection
        ' A copyID of zero or below is treated as "no source" and reported to the user.
        If copyID > 0 Then
            copyRS.Open("SELECT * FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & copyID)
            sSQL = ""
            If Not copyRS.EOF Then
                ' copy product work to new item, product to copy to might have workrecords e.g. enamels, cuts, screens and these will need to be copied also
                ' copy the routes from the route work table to make sure that the material being ordered actually has routes for the work to syncronise to.

                If bBulkCopy = False Then
                    If cMsgBox("Copy", "Don't Copy", "Would you like to copy the product work to this item? This may result in extra routes being added to the routing tab?", "Copy Route Work", False, False) = DialogResult.OK Then
                        bRouteTab = True
                        copyRS.MoveFirst()
                        While Not copyRS.EOF
                            ' Every source row is added to one batch of ";"-separated INSERTs,
                            ' which is then run as a single command. For example, two source rows
                            ' become "INSERT …;INSERT …;".
                            sSQL = sSQL & "INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SYSROUTEID) VALUES (" & GetNewSeed(myDad) & ", " & stockID & ", " & copyRS.Fields("ROUTECODE").Value & ", " & copyRS.Fields("StartX").Value & ", " & copyRS.Fields("StartY").Value & ", " & copyRS.Fields("StartZ").Value & ", "
                            sSQL = sSQL & copyRS.Fields("EndX").Value & ", " & copyRS.Fields("EndY").Value & ", " & copyRS.Fields("EndZ").Value & ", " & copyRS.Fields("SIDENUMBER").Value & ", " & copyRS.Fields("SYSROUTEID").Value & ");"
                            copyRS.MoveNext()
                        End While
                    End If
                Else
                    ' bulk copy
                    bRouteTab = True
                    copyRS.MoveFirst()
                    While Not copyRS.EOF
                        sSQL = sSQL & "INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SYSROUTEID) VALUES (" & GetNewSeed(myDad) & ", " & stockID & ", " & copyRS.Fields("ROUTECODE").Value & ", " & copyRS.Fields("StartX").Value & ", " & copyRS.Fields("StartY").Value & ", " & copyRS.Fields("StartZ").Value & ", "
                        sSQL = sSQL & copyRS.Fields("EndX").Value & ", " & copyRS.Fields("EndY").Value & ", " & copyRS.Fields("EndZ").Value & ", " & copyRS.Fields("SIDENUMBER").Value & ", " & copyRS.Fields("SYSROUTEID").Value & ");"
                        copyRS.MoveNext()
                    End While
                End If
            End If

            If bWorkOnly = False Then
                ' The frmStructure copy runs before the work batch executes, and runs whether or
                ' not the user chose to copy the work.
                frmStructure.CopyStructure(copyID, stockID)
            End If

            copyRS.Close()
            If sSQL <> "" Then
                ' this is only used if the user wants to copy the routing, if no then no entries in the structure table, DOH!
                MyComm.CommandText = sSQL
                Try
                    MyComm.ExecuteScalar()
                    sSQL = ""
                    If bRouteTab = True Then
                        ' Route IDs are read after the insert. The set therefore includes the
                        ' target's existing work rows as well as the copied ones.
                        copyRS.Open("SELECT DISTINCT(SYSROUTEID) FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & stockID)
                        If Not copyRS.EOF Then
                            ' copy the structure from the route setup to the routing tab, if not already there
                            copyRS.MoveFirst()
                            While Not copyRS.EOF
                                If hasRouting(copyRS.Fields("SYSROUTEID").Value, stockID) = False Then
                                    ' Each statement starts with "; " so that it can be appended
                                    ' after others. New routing rows are stamped with the current
                                    ' time, to the minute.
                                    sSQL = sSQL & "; INSERT INTO S3STOCKROUTING(SYSID, SSTOCKID, SSTAGE, STIME) VALUES (" & GetNewSeed(myDad) & "," & stockID & "," & copyRS.Fields("SYSROUTEID").Value & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "')"
                                End If
                                copyRS.MoveNext()
                            End While
                        End If
                        copyRS.Close()
                        If sSQL <> "" Then
                            ' Errors while adding routing rows are reported, and the work rows stay
                            ' inserted even if the routing tab is not updated.
                            Try
                                MyComm.CommandText = sSQL
                                MyComm.ExecuteScalar()
                                ' The routing tab is refreshed only after the routing rows are
                                ' written successfully.
                                upDateTab("routing", stockID, True)
                            Catch exx As Exception
                                cMsgBoxOK("OK", "Error adding routing for the copied work.", "Error", True, True)
                                ' The copied work rows are already saved at this point; only the
                                ' routing rows were lost.
                                Me.frmStructure.updatePage(Me.recordID, False)
                                Return True
                            End Try
                        End If
                    End If
                    Me.frmStructure.updatePage(Me.recordID, False)
                    ' This is the success path, including the case where every route was already
                    ' on the routing tab.
                    Return False
                Catch exy As Exception
                    cMsgBoxOK("OK", "Error copying structure.", "Error", True, True)
                    Return True
                End Try
            Else
                ' Nothing was copied (no source rows, or the user declined), so the page is
                ' refreshed with True instead of False.
                Me.frmStructure.updatePage(Me.recordID, True)
            End If
        Else
            cMsgBoxOK("OK", "Cannot find the product to copy from.", "Error", True, True)
            Return True
        End If
    End Function

    ''' <summary>
    ''' If the last check is removed, the handler re-checks the first option so that at least one
    ''' stays selected. The first option alone controls whether the description search box and its
    ''' label are shown.
    ''' </summary>
    Private Sub chLBSearchBy_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chLBSearchBy.ItemCheck
        If chLBSearchBy.CheckedItems.Count < 1 Then
            cMsgBoxOK("OK", "You need to have at least one search option checked.", "Error", True, True)
            chLBSearchBy.Items(0).CheckState = CheckState.Checked
        Else
            If chLBSearchBy.Items(0).CheckState = CheckState.Checked Then
                txtDescSearch.Visible = True
                LabelControl1.Visible = True
            ElseIf chLBSearchBy.Items(0).CheckState = CheckState.Unchecked Then
                txtDescSearch.Visible = False
                LabelControl1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the search group and hides the replace and results groups; the Replace handler below
    ''' swaps the first two.
    ''' </summary>
    Private Sub brBOMMenuSearch_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBOMMenuSearch.ItemClick
        rbGroupBOM2.Visible = True
        rbGroupBOM.Visible = False
        rbGroupBOMSearchRes.Visible = False
    End Sub

    Private Sub brBOMMenuReplace_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBOMMenuReplace.ItemClick
        rbGroupBOM2.Visible = False
        rbGroupBOM.Visible = True
        rbGroupBOMSearchRes.Visible = False
    End Sub

    ''' <summary>
    ''' Finds the stock ID for the typed code, then lists the code and description of each parent
    ''' whose BOM includes it as a child. Any error hides the results group and shows a message.
    ''' </summary>
    Private Sub brBOMBtn1_ItemClick_1(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBOMBtn1.ItemClick
        Try
            'GET THE SYSID FOR THE PRODUCT
            Dim BOMID As String
            Dim BOMFields As String
            BOMID = CStr(GetDATA("sSTOCKID", "SELECT TOP 1 * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(txtStockCode.Text, "'", "''") & "'"))

            ' This returns one row per BOM line whose child is the searched item, less the item's
            ' own line of itself. The code and description shown come from that line's parent.
            BOMFields = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sDESCRIPTION FROM s3BILLOFMATERIALS INNER JOIN s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bSTOCKID = " & _
                "s3STOCKDESCRIPTION.sSTOCKID where bCHILD=" & BOMID & " AND bSTOCKID <> bCHILD"

            Dim bomData As New DataTable
            Dim BOMAdapter As New OleDbDataAdapter(BOMFields, myDad.myOleConnection)

            BOMAdapter.Fill(bomData)
            ' GET ALL THE STOCK ITEMS THAT USES THIS CODE AS PART OF ITS BOM
            If bomData.Rows.Count > 0 Then
                brBOMSearchResInfo.Caption = "There were " & CStr(bomData.Rows.Count) & " stock items found, please click on the control below to view them."
            Else
                brBOMSearchResInfo.Caption = "There were no matches found for the BOM search."
            End If

            ' Columns are cleared so the grid view builds them again from the new table's two
            ' columns.
            grdViewBOMResults.Columns.Clear()
            rbGroupBOMSearchRes.Visible = True
            grdCBOMResults.DataSource = bomData
            brBOMResults.Width = 500

        Catch myerror As Exception
            rbGroupBOMSearchRes.Visible = False
            cMsgBoxOK("OK", "Error searching the bill of materials.", "Error", True, True)
        End Try
    End Sub
End Class
