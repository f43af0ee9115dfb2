' Checks whether a user may use a button on a form, and reads bill-of-materials data for a stock
' item into list, dataset and table shapes for the UI. The access check tries a direct user grant
' first. It then tries a group grant less any per-user exception, and finally an access-level
' override; beta forms are gated only on the configured server name. The parts methods query
' s3BILLOFMATERIALS: when a stock item has fewer than two rows, the child of its row is followed
' instead. GetMyParts recurses through that structure to expand an item into a flat list of stock
' IDs repeated by quantity, while the two list-view sort methods share the module-level
' sortColumn.
Option Explicit On

Imports System.Data.OleDb
Imports ADODB
Imports System.Reflection
Imports DevExpress.XtraScheduler
Imports System.Net.Mail

Partial Module s3GBCode

    ''' <summary>
    ''' Returns True when uuser may use the button on the form. With bShowMsg False the denial box
    ''' is skipped, though the error box in the catch still shows.
    ''' </summary>
    Public Function CanUserAccessNew(ByRef myDad As frmBellerophon, ByVal fform As String, ByVal bbutton As String, ByVal uuser As String, Optional ByVal bShowMsg As Boolean = True, Optional ByVal bBetaForm As Boolean = False) As Boolean

        ' Starts denied; on the normal path each later step can only grant, and only the catch
        ' turns a grant back off.
        Dim bAccess As Boolean = False
        If bBetaForm = False Then
            Dim myCommand As New OleDbCommand
            Dim myI As Long
            Dim myUserLevel As Int16
            myCommand.Connection = myDad.myOleConnection
            Try
                Dim mySql As String = "SELECT TOP 1 s3SECURITYACCESS.SYSID FROM " & _
                    "s3SECURITYACCESS INNER JOIN s3SECURITYBUTTONS ON s3SECURITYACCESS.oOPTIONID = s3SECURITYBUTTONS.SYSID INNER JOIN " & _
                    "s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID INNER JOIN " & _
                    "s3SECURITYMODULES ON s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID " & _
                    "WHERE s3SECURITYACCESS.USERID=? AND s3SECURITYFORMS.sFORMNAME=? AND s3SECURITYBUTTONS.bBUTTONSYSNAME=?"
                myCommand.CommandText = mySql
                ' OleDb binds ? placeholders by position, not by these @ names, so the three
                ' AddWithValue calls must stay in the WHERE clause's order; a Nothing argument is
                ' sent as an empty string.
                myCommand.Parameters.AddWithValue("@USERID", If(uuser, String.Empty))
                myCommand.Parameters.AddWithValue("@FORMNAME", If(fform, String.Empty))
                myCommand.Parameters.AddWithValue("@BUTTONNAME", If(bbutton, String.Empty))
                ' With no matching row ExecuteScalar returns Nothing, which converts to 0 in the
                ' Long, so the direct grant stays off.
                myI = myCommand.ExecuteScalar()
                ' Cleared because the same command is reused for the access-level query below,
                ' which has no placeholders.
                myCommand.Parameters.Clear()
                If myI > 0 Then bAccess = True

                If bAccess = False Then
                    ' The group tables are only consulted when no direct grant exists.
                    bAccess = GetGroupSecAccess(uuser, fform, bbutton, myDad)
                End If

                'at this point, if its blocked from the group, we want to see if its re-enabled in the User Security tab.
                mySql = "select ACCESSLEVEL from s3USER where SYSID=" & myDad.UserId.ToString
                ' The level is read for myDad.UserId rather than for the uuser argument.
                myCommand.CommandText = mySql
                myUserLevel = myCommand.ExecuteScalar

                ' An ACCESSLEVEL of 10 grants access whatever the grant tables say; a missing user
                ' row yields Nothing, read as 0, which grants nothing.
                If myUserLevel = 10 Then bAccess = True

                If bAccess = False Then
                    If bShowMsg = True Then
                        cMsgBoxOK("Ok", "Contact your SuperUser or Line Manager.", "ACCESS DENIED", True, False)
                    End If
                End If
            Catch ex As Exception
                ' Any failure in the queries denies access and shows the error box even when
                ' bShowMsg is False.
                bAccess = False
                cMsgBoxOK("Ok", "There was an Error checking your Access Level. You have been automatically Denied Access. Contact I.T. for further Assistance.", "Error", False, False)
            End Try
        Else
            ' Beta forms skip the grant tables entirely: access depends only on cnstSERVERNAME
            ' matching one of these three names, so the same user is allowed on those servers and
            ' refused elsewhere.
            If (cnstSERVERNAME = "SQLSERVER" Or cnstSERVERNAME = "192.168.0.6" Or cnstSERVERNAME = "192.168.0.12") Then
                'allow betas for testing AND dev system
                bAccess = True
            Else
                bAccess = False
                If bShowMsg = True Then
                    cMsgBoxOK("Ok", "Beta: Access Denied.", "Beta", True, True)
                End If
            End If

        End If

        Return bAccess

    End Function

    ''' <summary>
    ''' Grants access when any group the user belongs to holds the button on the named form, unless
    ''' agUSERSECEX has a row for that button and user. myUserID goes into the SQL unquoted, so it
    ''' must be numeric text; form and button names have single quotes doubled.
    ''' </summary>
    Private Function GetGroupSecAccess(ByVal myUserID As String, ByVal myFormName As String, ByVal myBtnName As String, ByRef myDad As frmBellerophon) As Boolean
        Dim bAccess As Boolean = False
        Dim rs As New Recordset
        'create SQL to get the buttonID (sysID) from your button name and form name:
        Dim mySql As String = "SELECT s3SECURITYBUTTONS.SYSID "
        mySql += "FROM agUSERSECINGROUPS RIGHT OUTER JOIN "
        mySql += "agUSERSECGROUPBTNS ON agUSERSECINGROUPS.SYSUSERSECGROUPS = agUSERSECGROUPBTNS.SYSUSERSECGROUPS RIGHT OUTER JOIN "
        mySql += "s3SECURITYBUTTONS ON agUSERSECGROUPBTNS.iBTNID = s3SECURITYBUTTONS.SYSID LEFT OUTER JOIN "
        mySql += "s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID LEFT OUTER JOIN "
        mySql += "s3SECURITYMODULES ON s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID "

        mySql += "WHERE (agUSERSECINGROUPS.iUSERID = " & myUserID & ") AND (s3SECURITYFORMS.sFORMNAME = '" & Replace(myFormName, "'", "''") & "') AND "
        mySql += "(s3SECURITYBUTTONS.bBUTTONSYSNAME = '" & Replace(myBtnName, "'", "''") & "')"

        ' The keyset cursor is what makes RecordCount return a real count; an ADO forward-only
        ' cursor reports -1, which would fail the > 0 test.
        rs.Open(mySql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If rs.RecordCount > 0 Then
            bAccess = True
            ' Only the first returned button SYSID is looked up in agUSERSECEX, and a nonzero
            ' result from GetID revokes the group grant.
            Dim blocked As Long = GetID("SYSUSERSECEX", "agUSERSECEX", "iBTNID=" & rs.Fields("SYSID").Value.ToString & " AND iUSERID=" & myUserID, myDad)
            If blocked <> 0 Then bAccess = False
        End If
        rs.Close()


        Return bAccess
    End Function

    ''' <summary>
    ''' Column-click sort: a newly clicked column starts descending and repeat clicks toggle.
    ''' sortColumn is module-level and shared with SortListView1, so clicking column 2 in one list
    ''' and then column 2 in another toggles rather than resets.
    ''' </summary>
    Public Sub SortListView(ByRef myListView As ListView, ByRef MyCol As Short)

        Dim ListViewItemComparer As Object

        If MyCol <> sortColumn Then
            sortColumn = MyCol
            myListView.Sorting = SortOrder.Descending
        Else
            If myListView.Sorting = SortOrder.Descending Then
                myListView.Sorting = SortOrder.Ascending
            Else
                myListView.Sorting = SortOrder.Descending
            End If
        End If

        myListView.Sort()

        ' The comparer is built with the Sorting value just chosen, so it orders by MyCol in that
        ' direction and stays installed on the list view for later sorts.
        ListViewItemComparer = New s3GBCode.ListViewItemComparer(MyCol, myListView.Sorting)
        myListView.ListViewItemSorter = DirectCast(ListViewItemComparer, System.Collections.IComparer)

    End Sub

    ''' <summary>
    ''' Same as SortListView, except that a newly clicked column starts ascending.
    ''' </summary>
    Public Sub SortListView1(ByRef myListView As ListView, ByRef MyCol As Short)

        Dim ListViewItemComparer As Object

        If MyCol <> sortColumn Then
            sortColumn = MyCol
            myListView.Sorting = SortOrder.Ascending
        Else
            If myListView.Sorting = SortOrder.Ascending Then
                myListView.Sorting = SortOrder.Descending
            Else
                myListView.Sorting = SortOrder.Ascending
            End If
        End If

        myListView.Sort()

        ListViewItemComparer = New s3GBCode.ListViewItemComparer(MyCol, myListView.Sorting)
        myListView.ListViewItemSorter = DirectCast(ListViewItemComparer, System.Collections.IComparer)

    End Sub


    ''' <summary>
    ''' Builds a detached ListView of the item's direct BOM rows: the item text is the child stock
    ''' ID, followed by quantity and handing code subitems. There is no filter on bCHILD = bSTOCKID,
    ''' so an item's own row is listed too.
    ''' </summary>
    Public Function GetJustMyParts(ByVal STOCKID As Long, ByRef myMain As frmBellerophon) As ListView
        Dim ListViewItems As ListViewItem
        Dim myLV As New ListView

        ' The LEFT OUTER JOIN keeps rows that have no handing record; their hCODE comes back null
        ' and goes through FixNull.
        Dim mySql As String = "SELECT b.*,h.hCODE from s3BILLOFMATERIALS b LEFT OUTER JOIN s3ORDERHANDING h on h.SYSID=b.bHANDING where bSTOCKID=" & STOCKID.ToString
        ' Ordering by bCHILDORDER and then SYSID keeps rows with equal child order in a repeatable
        ' sequence.
        mySql += " ORDER BY b.bCHILDORDER, b.SYSID"
        Dim rsFab As New Recordset
        rsFab.ActiveConnection = myMain.myConnection
        rsFab.Open(mySql)
        While rsFab.EOF = False
            ListViewItems = New ListViewItem(rsFab.Fields("bCHILD").Value.ToString)
            ListViewItems.SubItems.Add(FixNullInt(rsFab.Fields("bQTY").Value))
            ListViewItems.SubItems.Add(FixNull(rsFab.Fields("hCODE").Value))
            myLV.Items.Add(ListViewItems)
            rsFab.MoveNext()
        End While
        rsFab.Close()

        Return myLV

    End Function

    ' This knarly looking thing can be used to find not only the direct child parts, but also children for the scanning process.
    ' It works by getting this list ;
    'StockCode     Qty HandingCode Child ChildOrder SYSID
    ' 6100783-50-A-1	 1	V	14950	1	12454
    '5100714	1	V	14951	2	12455
    '8100892-1	1	V	14946	3	12456
    '5100736	1	V	14944	4	12457
    '8100892-1	1	V	14947	5	12458

    'Then gets
    'Make
    'StockCode     	QTY	Handing	Child	ChildOrder	SYSID	CHILDSTOCKID
    '5100714	    1	V	14951	2	        12455	14951
    '5100736	    1	V	14955	4	        12457	14955
    '8100892-1	    2	V	14949	3	        12458	14946
    '8100892-1	    2	V	14952	5	        12459	14947

    ' which is child items with a bill of materials with a stock = thing orignially selected. 
    ' then it adds the actual children, which will then be repeated.
    'so more than now to the master set
    '**********                               F*********************
    'StockCode     	    	QTY	Handing	    Child	    ChildOrder	    SYSID	    bSTOCKID
    '8100892-50-A-1	        1	V	        14950	    1	                12454	    13758
    '5100714	            1	V	        14951	    2	                12455	    13758
    '8100892-1	            1	V	        14946	    3	                12456	    13758
    '5100736	            1	V	        14944	    4	                12457	    13758
    '8100892-1	            1	V	        14947	    5	                12458	    13758
    '5100714	            1	V	        14951	    2	                12459	    14947
    '5100736	            1	V	        14955	    4	                12460	    14947
    '8100892-1	            2	V	        14949	    3	                12461	    14947
    '8100892-1	            2	V	        14952	    5	                12462	    14947
    ' now here, we have everything selected, including the make ones and the non-make ones....now if we do it again for these....
    Public Function GetJustMyPartsDT(ByVal STOCKID As Long, ByRef myMain As frmBellerophon) As DataSet
        ' Returns two tables linked for master-detail display: myParts holds the direct children
        ' of STOCKID and mySubParts holds the children of those children.
        Dim myDS As New DataSet
        Dim myDB As OleDbDataAdapter
        ' The INNER JOIN on s3STOCKDESCRIPTION drops BOM rows whose child has no description
        ' record; the same applies in the second query.
        Dim mySql As String = "SELECT s3STOCKDESCRIPTION.sOURCODE as [Stock Code], s3STOCKDESCRIPTION.sShortDesc as [Description], b.bQTY as [Quantity], h.hCODE as [Handing], b.bchild as [ChildID], b.bCHILDORDER, "
        mySql += " b.SYSID, s3STOCKDESCRIPTION.sSTOCKID FROM         s3BILLOFMATERIALS AS b INNER JOIN"
        mySql += " s3STOCKDESCRIPTION ON b.bCHILD = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
        mySql += " s3ORDERHANDING AS h ON h.SYSID = b.bHANDING"
        mySql += " WHERE     (b.bSTOCKID = " & STOCKID & ")"
        mySql += " ORDER BY b.bCHILDORDER, b.SYSID"

        myDB = New OleDbDataAdapter(mySql, myMain.myOleConnection)

        myDB.Fill(myDS, "myParts")

        mySql = "SELECT s3STOCKDESCRIPTION.sOURCODE as [Stock Code], s3STOCKDESCRIPTION.sShortDesc as [Description], "
        mySql += "b.bQTY as [Quantity], h.hCODE as [Handing], b.bchild as [ChildID], b.bCHILDORDER,  b.SYSID, b.bSTOCKID "
        mySql += "FROM         s3BILLOFMATERIALS AS b INNER JOIN s3STOCKDESCRIPTION ON b.bCHILD = s3STOCKDESCRIPTION.sSTOCKID "
        mySql += "LEFT OUTER JOIN s3ORDERHANDING AS h ON h.SYSID = b.bHANDING WHERE "
        ' Matches rows whose parent is any direct child of STOCKID; bCHILD <> bSTOCKID drops each
        ' child's own row so an item is not listed under itself.
        mySql += "bSTOCKID IN (SELECT bCHILD "
        mySql += "FROM s3BILLOFMATERIALS "
        mySql += "WHERE (bSTOCKID = " & STOCKID & ")) AND (bCHILD <> bSTOCKID) "
        mySql += "ORDER BY b.bCHILDORDER, b.SYSID"

        myDB = New OleDbDataAdapter(mySql, myMain.myOleConnection)

        myDB.Fill(myDS, "mySubParts")

        ' This Relations.Add overload also creates constraints. ChildID values in myParts must
        ' therefore be unique, and every mySubParts bSTOCKID must appear among them, or the call
        ' throws.
        myDS.Relations.Add("BomDetails", myDS.Tables("myParts").Columns("ChildID"), myDS.Tables("mySubParts").Columns("bSTOCKID"))

        Return myDS

    End Function

    ''' <summary>
    ''' Returns the BOM rows of STOCKID as a table with an extra writable Check column, with every
    ''' other column read-only. Only the branch for items with two or more BOM rows includes [Side
    ''' Number]. Any exception is swallowed and the function returns Nothing.
    ''' </summary>
    Public Function GetMyPartsDT(ByVal STOCKID As Long, ByRef myMain As frmBellerophon) As DataTable
        Try
            'when we add the item from the desc tree, an s3billofmaterials record is created by that being the child item for that stockid
            'so if we have an s3billofmaterials record with a bCHILD of our stockID, then we'll disregard this call, and 
            'go back to that parent's stockid, and use that to create the treenode.
            Dim myCount As Integer = 0
            Dim myDT As New DataTable
            ' Fewer than two rows means the item has at most one row, so the checks below look at
            ' that row's child.
            If CondRecordCount(myMain, "s3BILLOFMATERIALS", "bSTOCKID=" & STOCKID.ToString) < 2 Then
                Dim myCommand As New OleDbCommand
                myCommand.Connection = myMain.myOleConnection
                myCommand.CommandText = "SELECT bCHILD from s3BILLOFMATERIALS WHERE bSTOCKID=" & STOCKID.ToString
                ' ExecuteScalar takes the first row's bCHILD; with no rows it returns Nothing,
                ' which becomes 0 here.
                Dim myReturn As Long = myCommand.ExecuteScalar
                If CondRecordCount(myMain, "s3BILLOFMATERIALS", "bSTOCKID=" & myReturn.ToString) < 2 Then
                    'now, at this point, we know that the stockid that was selected is the only bill of materials (its a 'make'), 
                    'and it can increment the qty column for each thing below.
                    Dim myBomQty As Integer = GetBOMQty(myReturn.ToString, STOCKID.ToString, myMain)
                    Dim bTogether As String = ""

                    ' The SELECT text is appended once per unit of myBomQty; with a quantity of 1
                    ' it is the same single statement the other branches build.
                    For i = 1 To myBomQty
                        'this takes the row of item in Boxshot, and uses it to copy in selections
                        bTogether += " SELECT s3BILLOFMATERIALS.SYSID as BOMID, s3STOCKDESCRIPTION.sSHORTDESC as [Description], s3STOCKDESCRIPTION.sOURCODE as [Our Code], s3STOCKSTRUCTURE.sX as X, "
                        bTogether += " s3STOCKSTRUCTURE.sY as Y, s3STOCKSTRUCTURE.sZ as Z, s3BILLOFMATERIALS.bQTY as Qty, S3ORDERHANDING.hCODE as [Handing], s3STOCKDESCRIPTION.sMADEIN as [Made In?], isNull(s3BILLOFMATERIALS.bSWAPITEM, 'False') as [Swappable], s3BILLOFMATERIALS.bSWAPSTOCKID, "
                        bTogether += " s3BILLOFMATERIALS.SYSID, s3STOCKDESCRIPTION_1.sOURCODE AS [Swap Item]  FROM         s3STOCKSTRUCTURE INNER JOIN"
                        bTogether += " s3BILLOFMATERIALS ON s3STOCKSTRUCTURE.sSTOCKID = s3BILLOFMATERIALS.bCHILD INNER JOIN"
                        bTogether += " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                        bTogether += " S3ORDERHANDING ON s3BILLOFMATERIALS.bHANDING = S3ORDERHANDING.SYSID  LEFT OUTER JOIN"
                        bTogether += " s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3BILLOFMATERIALS.bSWAPSTOCKID = s3STOCKDESCRIPTION_1.sSTOCKID"
                        bTogether += " WHERE(s3BILLOFMATERIALS.bSTOCKID = " & STOCKID.ToString & ")  ORDER BY s3BILLOFMATERIALS.BCHILDORDER"
                    Next

                    Dim myDB As New OleDbDataAdapter(bTogether, myMain.myOleConnection)
                    myDB.Fill(myDT)

                Else

                    ' Reached when the child has two or more BOM rows; it still lists STOCKID's
                    ' own rows, without the Side Number column.
                    Dim bTogether As String = ""

                    bTogether += " SELECT s3BILLOFMATERIALS.SYSID as BOMID, s3STOCKDESCRIPTION.sSHORTDESC as [Description], s3STOCKDESCRIPTION.sOURCODE as [Our Code], s3STOCKSTRUCTURE.sX as X, "
                    bTogether += " s3STOCKSTRUCTURE.sY as Y, s3STOCKSTRUCTURE.sZ as Z, s3BILLOFMATERIALS.bQTY as Qty, S3ORDERHANDING.hCODE as [Handing], s3STOCKDESCRIPTION.sMADEIN as [Made In?], isNull(s3BILLOFMATERIALS.bSWAPITEM, 'False') as Swappable, s3BILLOFMATERIALS.bSWAPSTOCKID,  "
                    bTogether += " s3BILLOFMATERIALS.SYSID, s3STOCKDESCRIPTION_1.sOURCODE AS [Swap Item]  FROM         s3STOCKSTRUCTURE INNER JOIN"
                    bTogether += " s3BILLOFMATERIALS ON s3STOCKSTRUCTURE.sSTOCKID = s3BILLOFMATERIALS.bCHILD INNER JOIN"
                    bTogether += " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                    bTogether += " S3ORDERHANDING ON s3BILLOFMATERIALS.bHANDING = S3ORDERHANDING.SYSID  LEFT OUTER JOIN"
                    bTogether += " s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3BILLOFMATERIALS.bSWAPSTOCKID = s3STOCKDESCRIPTION_1.sSTOCKID"
                    bTogether += " WHERE(s3BILLOFMATERIALS.bSTOCKID = " & STOCKID.ToString & ")  ORDER BY s3BILLOFMATERIALS.BCHILDORDER"

                    Dim myDB As New OleDbDataAdapter(bTogether, myMain.myOleConnection)
                    myDB.Fill(myDT)
                End If

            Else
                Dim bTogether As String = ""

                bTogether += " SELECT  s3BILLOFMATERIALS.SYSID as BOMID, s3STOCKDESCRIPTION.sSHORTDESC as [Description], s3STOCKDESCRIPTION.sOURCODE as [Our Code], s3STOCKSTRUCTURE.sX as X, "
                ' isNull turns a missing sideNumber into 0, so [Side Number] is never null in this
                ' branch.
                bTogether += " s3STOCKSTRUCTURE.sY as Y, s3STOCKSTRUCTURE.sZ as Z, isNull(s3BILLOFMATERIALS.sideNumber,0) as [Side Number], s3BILLOFMATERIALS.bQTY as Qty, S3ORDERHANDING.hCODE as [Handing], s3STOCKDESCRIPTION.sMADEIN as [Made In?], isNull(s3BILLOFMATERIALS.bSWAPITEM, 'False') as Swappable, s3BILLOFMATERIALS.bSWAPSTOCKID,  "
                bTogether += " s3BILLOFMATERIALS.SYSID, s3STOCKDESCRIPTION_1.sOURCODE AS [Swap Item]  FROM         s3STOCKSTRUCTURE INNER JOIN"
                bTogether += " s3BILLOFMATERIALS ON s3STOCKSTRUCTURE.sSTOCKID = s3BILLOFMATERIALS.bCHILD INNER JOIN"
                bTogether += " s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                bTogether += " S3ORDERHANDING ON s3BILLOFMATERIALS.bHANDING = S3ORDERHANDING.SYSID  LEFT OUTER JOIN"
                bTogether += " s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3BILLOFMATERIALS.bSWAPSTOCKID = s3STOCKDESCRIPTION_1.sSTOCKID"
                bTogether += " WHERE(s3BILLOFMATERIALS.bSTOCKID = " & STOCKID.ToString & ") ORDER BY s3BILLOFMATERIALS.BCHILDORDER"

                Dim myDB As New OleDbDataAdapter(bTogether, myMain.myOleConnection)
                myDB.Fill(myDT)

            End If
            ' Check is added after the fill so that it becomes the last column, which the
            ' read-only loop below relies on.
            Dim mycol As New DataColumn
            mycol.ColumnName = "Check"
            mycol.DataType = GetType(Boolean)
            mycol.DefaultValue = False
            mycol.ReadOnly = False 'obviously
            myDT.Columns.Add(mycol)


            ' The loop stops at Count - 2 so the final Check column stays editable. In the [Side
            ' Number] branch the query gives 14 columns and Check makes 15, so indexes 0 to 13 are
            ' locked and 14 stays writable.
            For i As Integer = 0 To myDT.Columns.Count - 2
                myDT.Columns(i).ReadOnly = True
            Next


            Return myDT
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Returns the quantity on the BOM row linking parent STOCKID to child sysId. A null bQTY reads
    ''' as 1, and a missing row gives Nothing, which becomes 0 so callers add nothing.
    ''' </summary>
    Private Function GetBOMQty(ByVal sysId As String, ByVal STOCKID As String, ByRef myMain As frmBellerophon) As Integer
        Dim myCommand As New OleDbCommand
        myCommand.Connection = myMain.myOleConnection
        myCommand.CommandText = "SELECT ISNULL(bQTY,'1') from s3BILLOFMATERIALS WHERE bSTOCKID=" & STOCKID & " AND bCHILD=" & sysId
        Return myCommand.ExecuteScalar
    End Function

    ''' <summary>
    ''' Expands STOCKID into a flat list of stock IDs, one entry per unit, by recursing through BOM
    ''' rows and repeating each by its row's quantity. The ListBox serves only as a container for
    ''' the items, and any exception is swallowed so the function returns Nothing.
    ''' </summary>
    Public Function GetMyParts(ByVal STOCKID As Long, ByRef myMain As frmBellerophon) As ListBox
        Try
            Dim myListBoxItems As New ListBox

            'when we add the item from the desc tree, an s3billofmaterials record is created by that being the child item for that stockid
            'so if we have an s3billofmaterials record with a bCHILD of our stockID, then we'll disregard this call, and 
            'go back to that parent's stockid, and use that to create the treenode.
            If CondRecordCount(myMain, "s3BILLOFMATERIALS", "bSTOCKID=" & STOCKID.ToString) < 2 Then
                Dim myCommand As New OleDbCommand
                myCommand.Connection = myMain.myOleConnection
                myCommand.CommandText = "SELECT bCHILD from s3BILLOFMATERIALS WHERE bSTOCKID=" & STOCKID.ToString
                ' Takes the bCHILD of the item's first row, or 0 when it has none.
                Dim myReturn As Long = myCommand.ExecuteScalar
                ' When the child also has fewer than two rows it is a leaf, added as many times as
                ' the linking row's quantity. For example, B with only its own row gives
                ' GetMyParts(B), whose child is B, then GetBOMQty(B, B) = 1, so one entry B is
                ' added.
                If CondRecordCount(myMain, "s3BILLOFMATERIALS", "bSTOCKID=" & myReturn.ToString) < 2 Then
                    'now, at this point, we know that the stockid that was selected is the only bill of materials (its a 'make'), 
                    'and it can increment the qty column for each thing below.
                    Dim myBomQty As Integer = GetBOMQty(myReturn.ToString, STOCKID.ToString, myMain)
                    For i = 1 To myBomQty
                        myListBoxItems.Items.Add(myReturn)
                    Next
                Else
                    ' The child has its own BOM, so each of its rows is expanded recursively, once
                    ' per unit of quantity.
                    Dim rs As New Recordset
                    Dim mySql As String = "SELECT * from s3BILLOFMATERIALS where bSTOCKID=" & myReturn.ToString
                    rs.ActiveConnection = myMain.myConnection
                    rs.Open(mySql)
                    While rs.EOF = False
                        ' A null bQTY counts as 1, and a quantity of 0 adds nothing.
                        Dim myQty As Integer = If(IsDBNull(rs.Fields("bQTY").Value), 1, rs.Fields("bQTY").Value)
                        For i = 1 To myQty
                            Dim mySecondCall As ListBox = GetMyParts(rs.Fields("bCHILD").Value, myMain)
                            myListBoxItems.Items.AddRange(mySecondCall.Items)
                        Next
                        rs.MoveNext()
                    End While
                    rs.Close()
                End If
                myCommand.Dispose()

            Else
                ' With two or more rows, every row except the item's own is expanded. For example,
                ' if A has rows (A, qty 1) and (B, qty 2) and B has only its own row, the A row is
                ' skipped and B is expanded twice, giving [B, B].
                Dim rs As New Recordset
                Dim mySql As String = "SELECT * from s3BILLOFMATERIALS where bSTOCKID=" & STOCKID.ToString
                rs.ActiveConnection = myMain.myConnection
                rs.Open(mySql)
                While rs.EOF = False
                    Dim myQty As Integer = If(IsDBNull(rs.Fields("bQTY").Value), 1, rs.Fields("bQTY").Value)
                    ' The unit's own row (bCHILD = STOCKID, which Stock Records writes for every code) is no part of it.
                    If rs.Fields("bCHILD").Value = STOCKID Then myQty = 0
                    For i = 1 To myQty
                        ' Each unit triggers a fresh recursive call that re-queries the child, so
                        ' a part used n times is expanded n times.
                        Dim mySecondCall As ListBox = GetMyParts(rs.Fields("bCHILD").Value, myMain)
                        myListBoxItems.Items.AddRange(mySecondCall.Items)
                    Next
                    rs.MoveNext()
                End While
                rs.Close()

            End If

            Return myListBoxItems

        Catch ex As Exception

        End Try

    End Function

End Module
