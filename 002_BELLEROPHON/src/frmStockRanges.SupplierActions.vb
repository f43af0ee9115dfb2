' Copies ranges from another product onto the current stock, and runs the supplier actions of the
' stock ranges form: removing ticked suppliers from the focused range, choosing its one default
' supplier, swapping the focused supplier for another, and showing or hiding the valuation grid.
' The actions reached from buttons and menu items first check access through CanUserAccessNew.
' They then build SQL from the focused or ticked grid rows and run it through the shared myCMD or
' through local OleDb commands. After a successful write they call updatePage or RangeChange and
' mark the stock as changed through frmStock.updateMade. getTicked briefly filters a grid to its
' ticked rows and sets the shared myROW field while it reads them.
Imports enums
Imports bellEnums
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports System.Drawing
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTab

Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form

#Region "Suppliers"

    ''' <summary>
    ''' Copies ranges from the product whose code is typed in TextEdit1 onto frmStock.recordID. Only
    ''' ranges the current stock lacks are copied, and existing ones are left untouched. blnCol
    ''' becomes True once any range is inserted and decides which closing message appears.
    ''' </summary>
    Private Sub btnAddRangesProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRangesProd.Click
        Dim blnAns As Boolean
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            Dim strSQL As String
            Dim strOtherPCode As String
            Dim objOurRecordset As ADODB.Recordset
            Dim objOurRangeRecordset As ADODB.Recordset
            Dim objOurRecordset2 As ADODB.Recordset
            Dim objOurRecordset3 As ADODB.Recordset
            Dim objOurCMD As OleDb.OleDbCommand
            Dim objOurRangeCMD As OleDb.OleDbCommand
            Dim strSYSID As String
            Dim strSuppsSYSID As String
            Dim strSuppliersSYSID As String
            Dim objError As Exception
            Dim blnCol As Boolean
            Dim lngNextID As Long
            Dim strBreaks As String

            If Trim(Me.TextEdit1.Text) <> "" Then
                ' The copy goes ahead only when cMsgBox returns 1; any other answer leaves the
                ' stock unchanged.
                blnAns = (s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Add all the Range and Supplier information from a '" & Me.TextEdit1.Text & "' to the current Product?", "Confirm Add Ranges", False, False) = 1)
                If blnAns = True Then
                    Cursor.Current = Cursors.WaitCursor
                    objOurRangeRecordset = New ADODB.Recordset
                    objOurRecordset = New ADODB.Recordset
                    objOurRecordset2 = New ADODB.Recordset
                    objOurRecordset3 = New ADODB.Recordset
                    strSQL = ""
                    objOurRangeCMD = New OleDb.OleDbCommand
                    objOurCMD = New OleDb.OleDbCommand
                    blnCol = False

                    'Get the OtherProduct Details
                    strSQL = "SELECT a.*,b.sOURCODE FROM s3STOCKRANGECOSTING a INNER JOIN s3STOCKDESCRIPTION b ON a.sSTOCKID=b.sSTOCKID WHERE b.sOURCODE=" & s3GBCode.StringFix(Me.TextEdit1.Text)
                    ' Source rows come from joining the range costing rows to the stock
                    ' description on sOURCODE, with the typed code passed through StringFix. A
                    ' keyset cursor is used so that RecordCount gives a real count, and zero means
                    ' no product matched the code.
                    objOurRangeRecordset.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    Try
                        If objOurRangeRecordset.RecordCount > 0 Then
                            objOurRangeRecordset.MoveFirst()
                            Do While objOurRangeRecordset.EOF = False
                                'Have We Got the Range ID Already?
                                strSQL = "SELECT * FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & frmStock.recordID.ToString & " AND sRANGEID=" & objOurRangeRecordset.Fields("sRANGEID").Value.ToString()
                                objOurRecordset3.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                ' A range the current stock already has is skipped whole, so no
                                ' costing, supplier link or supplier costing rows are copied for
                                ' it.
                                If objOurRecordset3.RecordCount < 1 Then
                                    blnCol = True
                                    ' A new seed becomes the SYSID of the copied costing row.
                                    ' strSYSID is kept because the copied s3STOCKSUPPLIERS rows
                                    ' below point at it through sRANGECOSTID.
                                    lngNextID = s3GBCode.GetNewSeed(myDad)
                                    strSYSID = lngNextID.ToString

                                    ' List price, range and lead time are copied as they stand
                                    ' from the source row; only SYSID and sSTOCKID differ from the
                                    ' source.
                                    objOurCMD.CommandText = "INSERT INTO s3STOCKRANGECOSTING " & _
                                                            "(SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) " & _
                                                            "VALUES (" & _
                                                                strSYSID.ToString & "," & _
                                                                objOurRangeRecordset.Fields("sLISTPRICE").Value.ToString & "," & _
                                                                frmStock.recordID.ToString & "," & _
                                                                objOurRangeRecordset.Fields("sRANGEID").Value.ToString & "," & _
                                                                objOurRangeRecordset.Fields("sLEADTIME").Value.ToString & ")"
                                    objOurCMD.Connection = myDad.myOleConnection
                                    objOurCMD.ExecuteScalar()

                                    ' Supplier links are read by the source product's stock ID and
                                    ' the same range, then inserted with fresh seeds under the
                                    ' current stock.
                                    strSQL = "SELECT * FROM s3STOCKSUPPS WHERE sSTOCKID=" & objOurRangeRecordset.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & objOurRangeRecordset.Fields("sRANGEID").Value.ToString
                                    objOurRecordset2.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                    If objOurRecordset2.RecordCount > 0 Then
                                        objOurRecordset2.MoveFirst()
                                        Do While objOurRecordset2.EOF = False
                                            lngNextID = s3GBCode.GetNewSeed(myDad)
                                            strSuppsSYSID = lngNextID.ToString
                                            objOurRangeCMD.CommandText = "INSERT INTO s3STOCKSUPPS " & _
                                                                         "(SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) " & _
                                                                         "VALUES (" & _
                                                                             strSuppsSYSID & "," & _
                                                                             objOurRecordset2.Fields("sSUPPID").Value.ToString & "," & _
                                                                             objOurRecordset2.Fields("sRANGEID").Value.ToString & "," & _
                                                                             frmStock.recordID.ToString & ",?)"
                                            objOurRangeCMD.Parameters.Clear()
                                            ' sDEFAULT fills the single positional "?" as the text
                                            ' of the source value, so the default supplier flag
                                            ' carries over to the copy.
                                            objOurRangeCMD.Parameters.AddWithValue("@sDEFAULT", objOurRecordset2.Fields("sDEFAULT").Value.ToString)
                                            objOurRangeCMD.Connection = myDad.myOleConnection
                                            objOurRangeCMD.ExecuteScalar()
                                            objOurRangeCMD.Dispose()
                                            objOurRecordset2.MoveNext()
                                        Loop
                                    End If
                                    objOurRecordset2.Close()

                                    ' Supplier costing rows belong to the source range costing row
                                    ' by its SYSID, not by stock and range.
                                    strSQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & objOurRangeRecordset.Fields("SYSID").Value.ToString()
                                    objOurRecordset.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                    If objOurRecordset.RecordCount > 0 Then
                                        strOtherPCode = ""
                                        strBreaks = ""
                                        objOurRecordset.MoveFirst()
                                        Do While objOurRecordset.EOF = False
                                            ' When the made-in box on the stock details is ticked,
                                            ' every copied supplier code and description take the
                                            ' current stock's code and short description.
                                            ' Otherwise each keeps the source row's values, with
                                            ' nulls read through FixNull. Both pass through
                                            ' CheckString before being placed between quotes in
                                            ' the INSERT.
                                            If frmStock.frmDetails.chMadeIn.Checked = True Then
                                                strOtherPCode = s3GBCode.CheckString(frmStock.txtStockCode.Text)
                                                strBreaks = s3GBCode.CheckString(frmStock.txtSDesc.Text)
                                            Else
                                                strOtherPCode = s3GBCode.CheckString(s3GBCode.FixNull(objOurRecordset.Fields("sSUPPCODE").Value))
                                                strBreaks = s3GBCode.CheckString(s3GBCode.FixNull(objOurRecordset.Fields("sSUPPDESC").Value))
                                            End If
                                            lngNextID = s3GBCode.GetNewSeed(myDad)
                                            strSuppliersSYSID = lngNextID.ToString

                                            ' The date of cost is written as month/day/year text,
                                            ' so day 5 of month 3 becomes 03/05 followed by the
                                            ' year. Null quantities become 0 through FixNullInt.
                                            ' sRANGECOSTID is strSYSID, which ties each copy to
                                            ' the costing row inserted above.
                                            objOurRangeCMD.CommandText = "INSERT INTO s3STOCKSUPPLIERS " & _
                                                                        "(SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) " & _
                                                                        "VALUES (" & _
                                                                            strSuppliersSYSID.ToString & "," & _
                                                                            objOurRecordset.Fields("sSUPPLIERID").Value.ToString & ",'" & _
                                                                            strOtherPCode & "','" & _
                                                                            strBreaks & "'," & _
                                                                            objOurRecordset.Fields("sRETAILCOST").Value.ToString & "," & _
                                                                            objOurRecordset.Fields("sCOMMCOST").Value.ToString & "," & _
                                                                            objOurRecordset.Fields("sLEADTIME").Value.ToString & ",'" & _
                                                                            Format(objOurRecordset.Fields("sDATEOFCOST").Value, "MM/dd/yyyy") & "'," & _
                                                                            strSYSID.ToString & "," & _
                                                                            s3GBCode.FixNullInt(objOurRecordset.Fields("sMINORDQTY").Value).ToString & "," & _
                                                                            s3GBCode.FixNullInt(objOurRecordset.Fields("sPACKSIZE").Value).ToString & "," & _
                                                                            s3GBCode.FixNullInt(objOurRecordset.Fields("sPACKTYPE").Value).ToString & "," & _
                                                                            s3GBCode.FixNullInt(objOurRecordset.Fields("sREQQTY").Value).ToString & ")"
                                            objOurRangeCMD.Parameters.Clear()
                                            objOurRangeCMD.Connection = myDad.myOleConnection
                                            objOurRangeCMD.ExecuteScalar()
                                            objOurRangeCMD.Dispose()
                                            objOurRecordset.MoveNext()
                                        Loop
                                    End If
                                    objOurRecordset.Close()

                                    ' AddRangeLevels runs for the new stock and range only after
                                    ' its costing and supplier rows have been inserted.
                                    Call AddRangeLevels(frmStock.recordID.ToString(), objOurRangeRecordset.Fields("sRANGEID").Value.ToString())

                                End If
                                ' objOurRecordset3 is closed on each pass so that it can be
                                ' reopened for the next source range.
                                objOurRecordset3.Close()
                                objOurRangeRecordset.MoveNext()
                            Loop

                            ' updatePage runs once after the whole loop, whether or not any range
                            ' was added.
                            Call updatePage(CType(frmStock.recordID, Long))

                            If blnCol = True Then
                                frmStock.updateMade()
                                s3GBCode.cMsgBoxOK("Ok", "The Range and Supplier information from a '" & Me.TextEdit1.Text & "' was Added.", "Add Ranges Complete", False, False)
                            Else
                                s3GBCode.cMsgBoxOK("Ok", "No Ranges were Added as they already exist on the Product.", "Add Ranges Aborted", False, False)
                            End If
                        Else
                            s3GBCode.cMsgBoxOK("Ok", "The Product Code '" & Me.TextEdit1.Text & "' does not exist. Operation Aborted.", "Invalid Product Code", False, False)
                        End If
                    Catch objError
                        ' On an error each inner recordset may be open or closed, so it is closed
                        ' only when its State is open. The outer range recordset is closed after
                        ' the Try on both paths. Rows inserted before the error are not removed
                        ' here.
                        If objOurRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then objOurRecordset.Close()
                        If objOurRecordset2.State = ADODB.ObjectStateEnum.adStateOpen Then objOurRecordset2.Close()
                        If objOurRecordset3.State = ADODB.ObjectStateEnum.adStateOpen Then objOurRecordset3.Close()
                        s3GBCode.cMsgBoxOK("Ok", "There was an Error in Adding the Ranges from the Product.", "Error", False, False)
                    End Try
                    objOurRangeRecordset.Close()
                    Cursor.Current = Cursors.Default
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You must Enter a Product Code to Copy the Ranges from.", "No Code", False, False)
            End If
        End If
    End Sub

    Private Sub txtSuppInfoCode_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuppInfoCode.EditValueChanged

    End Sub

    ''' <summary>
    ''' Ticking shows the valuation grid for currStockID, sorted by its Current (£) column highest
    ''' first, and opens both split panels. The splitter sits at three quarters of the height, so a
    ''' height of 400 puts it at 300. Unticking hides the grid and leaves only Panel1 visible.
    ''' </summary>
    Private Sub chViewVals_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chViewVals.CheckedChanged
        If chViewVals.Checked = True Then
            grdVals.Visible = True
            grdVals.DataSource = frmStock.getValsGrid(currStockID)
            grdViewVals.Columns("Current (£)").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
            grdViewVals.FocusedRowHandle = 0
            spCRangesMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
            spCRangesMain.SplitterPosition = spCRangesMain.DisplayRectangle.Height() * 0.75
        Else
            grdVals.Visible = False
            spCRangesMain.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        End If
    End Sub
    Public Sub viewValsGrid()
    End Sub

    ''' <summary>
    ''' The popup opens only on a right click while the grid has rows and one is focused, and it
    ''' appears at the cursor's screen position.
    ''' </summary>
    Private Sub grdSuppliers_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSuppliers.MouseClick
        If grdViewSuppliers.RowCount > 0 And grdViewSuppliers.FocusedRowHandle > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim aPoint As Point
                aPoint = New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, aPoint)
            End If
        End If
    End Sub
    ''' <summary>
    ''' This menu item and btnRemSuppliers both lead to remSuppliers after the same access check.
    ''' </summary>
    Private Sub bChRemSuppliers_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bChRemSuppliers.ItemClick
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            Call remSuppliers()
        End If

    End Sub

    Private Sub btnRemSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemSuppliers.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            Call remSuppliers()
        End If
    End Sub
    ''' <summary>
    ''' Removes every ticked supplier from the focused range of the current stock after one
    ''' confirmation that lists them all. The focused range row supplies the range ID.
    ''' </summary>
    Public Sub remSuppliers()
        Dim strSQL As String = ""
        Dim intRangeID As Integer
        Dim lngSuppID As Integer
        Dim strMsgText As String
        Dim i As Integer
        Dim colSupp As Collection

        myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
        intRangeID = CType(myROW("RangeID"), Integer)

        strMsgText = "Please confirm that you wish to remove the supplier(s) "
        lngSuppID = 0

        colSupp = New Collection
        i = 0

        colSupp = getTicked(grdViewSuppliers, "Check", "Company")

        If colSupp.Count > 0 Then
            For i = 1 To colSupp.Count
                ' Ticked suppliers come back by company name, so each is turned back into its
                ' S3SUPPLIERS SYSID, with quotes doubled to keep the name inside the SQL string.
                lngSuppID = CInt(s3GBCode.GetID("SYSID", "S3SUPPLIERS", "SCOMPANYNAME = '" & Replace(colSupp.Item(i) & "", "'", "''") & "'", myDad))
                strMsgText = strMsgText & colSupp.Item(i) & Environment.NewLine

                ' Each supplier adds two deletes to the batch: its link in S3STOCKSUPPS, and its
                ' costing rows in s3STOCKSUPPLIERS, found through the SYSID of this stock's
                ' costing row for the range.
                strSQL &= "DELETE FROM S3STOCKSUPPS WHERE SSTOCKID = " & frmStock.recordID & " AND " & _
                         " SRANGEID = " & intRangeID & " AND SSUPPID = " & lngSuppID & ";"
                strSQL &= "DELETE FROM s3STOCKSUPPLIERS WHERE SSUPPLIERID = " & lngSuppID & " AND SRANGECOSTID = " & _
                          "(SELECT SYSID FROM S3STOCKRANGECOSTING WHERE SRANGEID = " & intRangeID & _
                                " AND SSTOCKID = " & frmStock.recordID & ");"
            Next
            ' Nothing is deleted unless cMsgBox returns 1. RangeChange and updateMade run only
            ' after the whole batch succeeds.
            If s3GBCode.cMsgBox("Delete", "Cancel", strMsgText, "Confirm Supplier Removal", False, False) = 1 Then
                myCMD.CommandText = strSQL
                Try
                    myCMD.ExecuteScalar()
                    Call RangeChange()
                    frmStock.updateMade()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error removing supplier.", "Error", True, True)
                End Try
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "You haven't selected a supplier to remove.", "Error", True, True)
        End If
        ' The menu check item is reset on every path, including cancel and an empty selection.
        bChRemSuppliers.Checked = False
    End Sub
    ''' <summary>
    ''' Returns the colName values of the rows whose tickedColName is true, in grid order. It
    ''' filters the view, reads the visible rows, then sets the filter string back to empty, so any
    ''' filter set before the call is lost. An empty grid gives an empty collection and the filter
    ''' is never set.
    ''' </summary>
    Public Function getTicked(ByVal grdView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal tickedColName As String, ByVal colName As String) As Collection
        Dim i As Integer
        Dim colTicked As New Collection
        If grdView.RowCount > 0 Then
            grdView.ActiveFilterString = tickedColName & " = TRUE"
            For i = 0 To grdView.RowCount - 1
                myROW = grdView.GetDataRow(i)
                colTicked.Add(myROW(colName))
            Next
            grdView.ActiveFilterString = ""
        End If
        Return colTicked
    End Function
    Private Sub bChSetDefSupp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bChSetDefSupp.ItemClick
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            Dim i As Integer
            Dim strSQL As String

            ' Exactly one supplier row must have DEFAULT ticked. With none, or with two or more,
            ' only an error is shown and nothing is written.
            grdViewSuppliers.ActiveFilterString = "DEFAULT = True"
            i = 0
            strSQL = ""
            If grdViewSuppliers.RowCount > 1 Then
                grdViewSuppliers.ActiveFilterString = ""
                s3GBCode.cMsgBoxOK("OK", "You have selected more than default supplier for this range, please select just one.", "Error", True, True)
            ElseIf grdViewSuppliers.RowCount < 1 Then
                grdViewSuppliers.ActiveFilterString = ""
                s3GBCode.cMsgBoxOK("OK", "You haven't selected a default supplier for this range, please select one.", "Error", True, True)
            Else
                myROW = grdViewSuppliers.GetDataRow(0)
                ' The ticked row is set to 'TRUE' and every row whose DEFAULT is false is set to
                ' 'FALSE', all in one batch. With three suppliers of which one is ticked, three
                ' updates run.
                strSQL = "UPDATE S3STOCKSUPPS SET SDEFAULT = 'TRUE' WHERE SYSID = " & myROW("SYSID") & ";"
                grdViewSuppliers.ActiveFilterString = "DEFAULT = FALSE"
                For i = 0 To grdViewSuppliers.RowCount - 1
                    myROW = grdViewSuppliers.GetDataRow(i)
                    strSQL &= "UPDATE S3STOCKSUPPS SET SDEFAULT = 'FALSE' WHERE SYSID = " & myROW("SYSID") & ";"
                Next
                myCMD.CommandText = strSQL
                Try
                    myCMD.ExecuteScalar()
                    Call RangeChange()
                    frmStock.updateMade()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error changed default range supplier.", "Error", True, True)
                End Try
            End If
            ' This clears the filter on the success path; the error branches above have already
            ' cleared it.
            grdViewSuppliers.ActiveFilterString = ""
            bChSetDefSupp.Checked = False
        End If

    End Sub
    Private Sub bChChangeSupplier_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bChChangeSupplier.ItemClick

        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            Dim strSQL As String
            Dim strOldSupp As String
            Dim strNewSupp As String
            Dim lngRangeSupplierID As Integer
            Dim lngOldSupplierID As Integer
            Dim lngNewSupplierID As Integer
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
            lngRangeSupplierID = CType(myROW("RANGEID"), Integer)
            lngOldSupplierID = 0
            myROW = grdViewSuppliers.GetDataRow(grdViewSuppliers.FocusedRowHandle)
            ' lngOldSupplierID holds the SYSID of the focused supplier row, and the UPDATE below
            ' finds the S3STOCKSUPPS row by that SYSID.
            lngOldSupplierID = CType(myROW("SYSID"), Integer)
            strSQL = "SELECT SYSID, SCODE, SCOMPANYNAME AS SUPPLIER FROM S3SUPPLIERS ORDER BY SCOMPANYNAME"
            ' The lookup returns the chosen supplier's SYSID, and its name is read from TextEdit1
            ' for the message. TextEdit1 is emptied straight afterwards. A result of 0 or less
            ' skips the change.
            lngNewSupplierID = CInt(s3GBCode.ShowLookupGrid(myDad, strSQL, Me.TextEdit1, "SUPPLIER", "SYSID", True))
            strOldSupp = CStr(myROW("Company"))
            strNewSupp = Me.TextEdit1.Text
            Me.TextEdit1.Text = ""
            If lngNewSupplierID > 0 Then

                myCMD.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKSUPPS " & _
                                    "WHERE SSUPPID = " & lngNewSupplierID & _
                                    " AND SSTOCKID = " & frmStock.recordID & _
                                    " AND SRANGEID = " & lngRangeSupplierID
                ' The change goes ahead only when the new supplier has no link yet on this stock
                ' and range, so this path never gives a range the same supplier twice.
                If s3GBCode.FixNullInt(myCMD.ExecuteScalar()) < 1 Then
                    If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish to change the supplier from " & strOldSupp & " to " & strNewSupp & " ?", "Confirm Supplier Change", False, False) = 1 Then
                        ' Only SSUPPID is changed, so the link row keeps its SYSID and its default
                        ' flag.
                        strSQL = "UPDATE S3STOCKSUPPS SET SSUPPID = " & lngNewSupplierID & " WHERE SYSID = " & lngOldSupplierID
                        myCMD.CommandText = strSQL
                        Try
                            myCMD.ExecuteScalar()
                            Call RangeChange()
                            frmStock.updateMade()
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("OK", "Error changing the supplier.", "Error", True, True)
                        End Try
                    End If
                Else
                    s3GBCode.cMsgBoxOK("OK", "That supplier is already supplying this range.", "Error", True, True)
                End If
            End If
            ' The menu check item is reset whether or not a supplier was chosen or changed.
            bChChangeSupplier.Checked = False
        End If

    End Sub

#End Region


End Class
