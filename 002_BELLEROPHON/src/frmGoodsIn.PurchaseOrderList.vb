' Keeps dispatch notes for goods received: it lists them, loads one into the header fields,
' creates or updates it, and links purchase orders to it. The supplier, receiver and PO picker
' buttons each fill a visible text box and a hidden SYSID box, and turn the visible box Honeydew.
' Typing in one of those boxes turns it LightGray, and CheckFields rejects LightGray, so a name
' must come from a picker. The hidden boxes are the shared state: tbDISPNOTESYSID marks the
' current note for updates and links, and tbSUPSYSID limits the PO picker to that supplier.
' btnRefresh fills lviewPOList; picking a row loads the header and calls LinkListRef to fill
' lviewItems, which btAddPo and btnDelItem change.
Partial Public Class frmGoodsIn
    Inherits System.Windows.Forms.Form

    Private Sub btSupFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSupFind.Click
        Cursor.Current = Cursors.WaitCursor
        Dim dbPick As Short
        Dim dirLV As ListView
        Dim CustSysID As Long = 0
        dirLV = New ListView
        dbPick = 0
        ' The zero-width first column carries the SYSID, read back from SubItems(0), while the
        ' name shows in the second column.
        dirLV.Columns.Add("", 0, HorizontalAlignment.Left)
        dirLV.Columns.Add("Suppliers", 80, HorizontalAlignment.Left)
        Dim mylist As System.Windows.Forms.ListView
        mylist = s3GBCode.DbPickerNoTick("Please Select a supplier", _
     myDad.myConnection, dirLV, _
    "SELECT SYSID,sCOMPANYNAME from s3SUPPLIERS WHERE sCOMPANYNAME like '%" & s3GBCode.CheckString(tbSup.Text) & "%' order by sCOMPaNYNAME", False)

        ' If no row is selected, SelectedItems(0) raises and the empty Catch leaves both boxes and
        ' the colour as they were.
        Try
            tbSup.Text = mylist.SelectedItems(0).SubItems(1).Text
            tbSUPSYSID.Text = mylist.SelectedItems(0).SubItems(0).Text
            ' Honeydew marks the box as filled from the picker; CheckFields refuses the note while
            ' it is still LightGray.
            tbSup.BackColor = Color.Honeydew
        Catch ex As Exception

        End Try
        mylist.Dispose()


        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmGoodsIn_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Each clean-up step has its own Try, so a failure in one still lets the later steps run.
        Try
            mymum.blGoodsIn = False
        Catch ex As Exception

        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
        Try
            mymum.bDelNotes = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDate.Click
        dtpDate.Value = Now
        ' The time is written in 24-hour form, for example 14:05:09, which the save handlers parse
        ' back with CDate.
        tbTime.Text = Format(Now, "HH:mm:ss")
    End Sub

    Private Function CheckFields() As Boolean
        ' The result is True only if all five text boxes are non-empty and neither the receiver
        ' nor the supplier box is LightGray. tbRelPo is not checked, so a note can be saved with
        ' no purchase order.
        CheckFields = True
        If tbSup.Text = "" Then CheckFields = False
        If tbDispatch.Text = "" Then CheckFields = False
        If tbRecBy.Text = "" Then CheckFields = False
        If tbTime.Text = "" Then CheckFields = False
        If tbSUPSYSID.Text = "" Then CheckFields = False
        If tbRecBy.BackColor = Color.LightGray Then CheckFields = False
        If tbSup.BackColor = Color.LightGray Then CheckFields = False
    End Function

    Private Sub btnNewPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPO.Click
        If CheckFields() Then
            Dim AddD As Boolean = True
            ' A non-zero GetID result is taken to mean a note with this dispatch number already
            ' exists, and the insert is refused.
            If s3GBCode.GetID("SYSID", "s3DISPATCHNOTES", "DISPNO='" & s3GBCode.CheckString(tbDispatch.Text) & "'", myDad) <> 0 Then AddD = False

            If AddD = True Then
                ' sets up command
                Dim SQL1 As New OleDb.OleDbCommand
                SQL1.Connection = myDad.myOleConnection

                Try
                    ' The new SYSID comes from GetNewSeed. RECBY and SUPPLIER go in unquoted from
                    ' the hidden SYSID boxes. The date is written as MM/dd/yyyy, and the time is
                    ' parsed with CDate and rewritten, so "2:05 pm" is stored as 14:05:00.
                    ' Unparseable time text raises here and reaches the Catch below.
                    SQL1.CommandText = "INSERT INTO s3DISPATCHNOTES (SYSID,DISPNO,RECBY,RECDATE,RECTIME,SUPPLIER)" _
                    & " VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",'" & s3GBCode.CheckString(tbDispatch.Text) _
                    & "'," & tbRecbySYSID.Text & ",'" & Format(dtpDate.Value, "MM/dd/yyyy") _
                    & "','" & Format(CDate(tbTime.Text), "HH:mm:ss") _
                    & "'," & tbSUPSYSID.Text & ")"

                    SQL1.ExecuteScalar()
                    s3GBCode.cMsgBoxOK("OK", "Created Note", "Create New Note", False, True)
                    tbSup.Text = ""
                    tbDispatch.Text = ""
                    tbRecBy.Text = ""
                    tbRelPo.Text = ""
                    tbTime.Text = ""
                    tbSUPSYSID.Text = ""
                    tbDISPNOTESYSID.Text = ""
                    ' tbDISPNOTESYSID was cleared above, so no note is current after the refresh;
                    ' the user must pick the new note from the list before adding POs to it.
                    Me.btnRefresh.PerformClick()
                    tbRecBy.BackColor = Color.LightGray
                    tbSup.BackColor = Color.LightGray
                    tbRelPo.BackColor = Color.LightGray
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error :" & ex.ToString, "Cannot create note", True, True)
                End Try

            Else
                s3GBCode.cMsgBoxOK("OK", "The Note Number you are trying to Save already Exists and cannot be Saved again.", "Cannot create note", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "Please fill in all the fields", "Cannot create note", True, True)
        End If
    End Sub

    Private Sub btRecBy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRecBy.Click
        Cursor.Current = Cursors.WaitCursor
        Dim dbPick As Short
        Dim dirLV As ListView
        Dim CustSysID As Long = 0
        dirLV = New ListView
        dbPick = 0
        dirLV.Columns.Add("", 0, HorizontalAlignment.Left)
        dirLV.Columns.Add("Staff", 80, HorizontalAlignment.Left)
        Dim mylist As System.Windows.Forms.ListView
        mylist = s3GBCode.DbPickerNoTick("Please Select a Staff member", _
     myDad.myConnection, dirLV, _
    "SELECT s3STAFF.SYSID,(s3STAFF.FORENAME +' '+ s3STAFF.SURNAME)as NAME from s3STAFF INNER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE s3STAFF.USERID=" & Str(myDad.UserId), False)

        Try
            tbRecBy.Text = mylist.SelectedItems(0).SubItems(1).Text
            ' This staff SYSID is the value written to RECBY when saving.
            tbRecbySYSID.Text = mylist.SelectedItems(0).SubItems(0).Text
            tbRecBy.BackColor = Color.Honeydew
        Catch ex As Exception

        End Try
        mylist.Dispose()


        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lviewPOList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewPOList.ColumnClick, lviewItems.ColumnClick
        ' Both lists share this handler. A new comparer is built on each header click from the
        ' clicked column and the sender's current Sorting, using late binding on sender.
        sender.ListViewItemSorter = New s3GBCode.ListViewItemComparer(e.Column, sender.Sorting)
    End Sub


    Private Sub lviewPOList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.SelectedIndexChanged
        Dim myRst As New ADODB.Recordset
        Try
            ' Column 0 of lviewPOList holds the note SYSID. When the selection clears,
            ' SelectedItems(0) raises and the Catch leaves the header unchanged.
            Dim SqlString As String = "SELECT     s3DISPATCHNOTES.*, s3DISPATCHNOTES.DISPNO, s3SUPPLIERS.sCOMPANYNAME, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS NAME, s3DISPATCHNOTES.RECDATE, s3DISPATCHNOTES.RECTIME FROM         s3STAFF INNER JOIN s3DISPATCHNOTES ON s3STAFF.SYSID = s3DISPATCHNOTES.RECBY INNER JOIN s3SUPPLIERS ON s3DISPATCHNOTES.SUPPLIER = s3SUPPLIERS.SYSID where s3DISPATCHNOTES.SYSID=" & lviewPOList.SelectedItems(0).SubItems(0).Text
            myRst.Open(SqlString, myDad.myConnection)

            ' Because of the inner joins, a note whose staff or supplier row is missing returns no
            ' rows, MoveFirst raises, and nothing loads.
            myRst.MoveFirst()
            tbSup.Text = myRst.Fields("sCOMPANYNAME").Value.ToString
            tbDispatch.Text = myRst.Fields("DISPNO").Value.ToString
            tbRecBy.Text = myRst.Fields("NAME").Value.ToString
            tbRecbySYSID.Text = myRst.Fields("RECBY").Value.ToString
            tbRelPo.Text = ""
            ' RECTIME is re-formatted to HH:mm:ss so that a later update can parse it again with
            ' CDate.
            tbTime.Text = Format(myRst.Fields("RECTIME").Value, "HH:mm:ss")
            dtpDate.Value = CDate(myRst.Fields("RECDATE").Value)
            tbSUPSYSID.Text = myRst.Fields("SUPPLIER").Value.ToString
            ' Both the UPDATE's WHERE clause and the PO linking read tbDISPNOTESYSID.
            tbDISPNOTESYSID.Text = myRst.Fields("SYSID").Value.ToString

            tbRelPo.BackColor = Color.Honeydew
            tbRecBy.BackColor = Color.Honeydew
            tbSup.BackColor = Color.Honeydew
            ' LinkListRef builds its query from tbDISPNOTESYSID, so it must run after that box is
            ' set above.
            LinkListRef()
        Catch ex As Exception

        Finally
            ' The recordset is closed only if it is open, since Open may itself have failed.
            If myRst.State = ADODB.ObjectStateEnum.adStateOpen Then myRst.Close()
        End Try
    End Sub

    Private Sub LinkListRef()
        ' The list is cleared first. If tbDISPNOTESYSID is empty, the query fails and the list
        ' stays empty.
        lviewItems.Items.Clear()
        Dim myRst As New ADODB.Recordset
        ' Purchase orders reach the note through s3DISPATCHNOTEPOS rows. CONVERT style 6 gives a
        ' "dd mon yy" date, which fits char(9). A PO missing its supplier, user, staff or customer
        ' row drops out of the inner joins.
        Dim SqlString As String = "SELECT     s3DISPATCHNOTEPOS.SYSID,s3POMAIN.pPONO AS [P.O. Number], s3SUPPLIERS.sCOMPANYNAME AS Supplier, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Ordered By], s3CUSTOMER.NAME AS [Customer Name], CONVERT(char(9), s3POMAIN.pORDEREDDATETIME, 6) AS Ordered FROM         s3POMAIN INNER JOIN s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID INNER JOIN s3USER ON s3POMAIN.pORDEREDBY = s3USER.SYSID INNER JOIN s3STAFF ON s3USER.SYSID = s3STAFF.USERid INNER JOIN s3CUSTOMER ON s3POMAIN.pCUSTNAME = s3CUSTOMER.SYSID INNER JOIN s3DISPATCHNOTEPOS ON s3POMAIN.SYSID = s3DISPATCHNOTEPOS.POID WHERE     (s3DISPATCHNOTEPOS.DISPNOTEID = " & tbDISPNOTESYSID.Text & ")"

        Dim itmx As ListViewItem
        Try
            myRst.Open(SqlString, myDad.myConnection)

            ' Sets listview fields
            myRst.MoveFirst()
            Do While Not myRst.EOF
                itmx = New ListViewItem(myRst.Fields("P.O. Number").Value.ToString)

                ' Each subitem is added empty and then set by index, so the order here must match
                ' the column order of lviewItems.
                itmx.SubItems.Add("")
                itmx.SubItems(1).Text = myRst.Fields("Supplier").Value.ToString
                itmx.SubItems.Add("")
                itmx.SubItems(2).Text = myRst.Fields("Ordered By").Value.ToString
                itmx.SubItems.Add("")
                itmx.SubItems(3).Text = myRst.Fields("Customer Name").Value.ToString
                itmx.SubItems.Add("")
                itmx.SubItems(4).Text = myRst.Fields("Ordered").Value.ToString
                itmx.SubItems.Add("")
                ' Column 5 holds the link row's SYSID, not the PO's, and btnDelItem deletes by
                ' this value.
                itmx.SubItems(5).Text = myRst.Fields("SYSID").Value.ToString
                lviewItems.Items.Add(itmx)
                myRst.MoveNext()
            Loop
            lblListHead.Text = lviewPOList.Items.Count.ToString & " Notes"
        Catch ex As Exception

        Finally
            If myRst.State = ADODB.ObjectStateEnum.adStateOpen Then myRst.Close()
        End Try
    End Sub

    Public Sub frmStart()
        ' Loading is done by running the refresh button's handler, so both paths share one query.
        Me.btnRefresh.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        lviewPOList.Items.Clear()
        Dim myRst As New ADODB.Recordset
        Dim strWHERE As String = ""
        ' With search text, the date range is ignored and a note matches on its dispatch number or
        ' on any linked PO number.
        If Trim(txtFindPO.Text) <> "" Then
            strWHERE = "WHERE ((s3DISPATCHNOTES.DISPNO LIKE '%" & s3GBCode.CheckString(txtFindPO.Text) & "%') OR (s3POMAIN.pPONO LIKE '%" & s3GBCode.CheckString(txtFindPO.Text) & "%'))"
        Else
            ' Without search text, the notes are filtered by the From–To date range, with both
            ' ends included. Inserts store RECDATE from a date-only string, so a note dated on the
            ' dtpTo day still passes the <= test.
            strWHERE = "WHERE ((s3DISPATCHNOTES.RECDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3DISPATCHNOTES.RECDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "')) AND  ((s3DISPATCHNOTES.DISPNO LIKE '%" & s3GBCode.CheckString(txtFindPO.Text) & "%') OR (s3POMAIN.pPONO LIKE '%" & s3GBCode.CheckString(txtFindPO.Text) & "%'))"
        End If
        ' The outer joins keep notes that have no linked PO, supplier or staff row. DISTINCT folds
        ' the one row per linked PO back into one row per note.
        Dim SqlString As String = "Select DISTINCT s3DISPATCHNOTES.SYSID, s3DISPATCHNOTES.DISPNO, s3DISPATCHNOTES.RECBY, s3DISPATCHNOTES.RECDATE, s3DISPATCHNOTES.RECTIME, " _
 & " s3DISPATCHNOTES.CHECKEDBY, s3DISPATCHNOTES.SUPPLIER, s3DISPATCHNOTES.DISPNO AS Expr1, s3SUPPLIERS.sCOMPANYNAME, " _
 & " s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS NAME, s3DISPATCHNOTES.RECDATE AS Expr2, s3DISPATCHNOTES.RECTIME AS Expr3" _
 & " FROM         s3POMAIN INNER JOIN s3DISPATCHNOTEPOS ON s3POMAIN.SYSID = s3DISPATCHNOTEPOS.POID RIGHT OUTER JOIN" _
 & " s3SUPPLIERS RIGHT OUTER JOIN s3DISPATCHNOTES ON s3SUPPLIERS.SYSID = s3DISPATCHNOTES.SUPPLIER LEFT OUTER JOIN" _
 & " s3STAFF ON s3DISPATCHNOTES.RECBY = s3STAFF.SYSID ON s3DISPATCHNOTEPOS.DISPNOTEID = s3DISPATCHNOTES.SYSID " & strWHERE

        Dim itmx As ListViewItem
        Try
            myRst.Open(SqlString, myDad.myConnection)

            ' Sets listview fields
            myRst.MoveFirst()
            Do While Not myRst.EOF
                itmx = New ListViewItem(myRst.Fields("SYSID").Value.ToString)

                itmx.SubItems.Add("")
                itmx.SubItems(1).Text = myRst.Fields("DISPNO").Value.ToString
                itmx.SubItems.Add("")
                itmx.SubItems(2).Text = myRst.Fields("sCOMPANYNAME").Value.ToString
                itmx.SubItems.Add("")
                itmx.SubItems(3).Text = myRst.Fields("NAME").Value.ToString
                itmx.SubItems.Add("")
                ' The list shows dates as dd/MM/yyyy, while the queries send MM/dd/yyyy.
                itmx.SubItems(4).Text = Format(myRst.Fields("RECDATE").Value, "dd/MM/yyyy")
                lviewPOList.Items.Add(itmx)
                myRst.MoveNext()
            Loop
        Catch ex As Exception

        Finally
            If myRst.State = ADODB.ObjectStateEnum.adStateOpen Then myRst.Close()
        End Try
        ' The count is set after the Try, so an empty result (where MoveFirst raises) still shows
        ' "0 Notes".
        lblListHead.Text = lviewPOList.Items.Count.ToString & " Notes"
    End Sub

    Private Sub btRelPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRelPo.Click
        Cursor.Current = Cursors.WaitCursor
        Dim dbPick As Short
        Dim dirLV As ListView
        Dim CustSysID As Long = 0
        dirLV = New ListView
        dbPick = 0
        dirLV.Columns.Add("", 0, HorizontalAlignment.Left)
        dirLV.Columns.Add("Purchase Order", 20, HorizontalAlignment.Left)
        dirLV.Columns.Add("Order Date", 20, HorizontalAlignment.Left)
        dirLV.Columns.Add("Req Del Date", 20, HorizontalAlignment.Left)
        Dim mylist As System.Windows.Forms.ListView
        ' Only ordered POs (pORDERED='Y') of the note's supplier are offered, highest PO number
        ' first, so a supplier must be picked before this.
        mylist = s3GBCode.DbPickerNoTick("Please Select a purchase order", _
     myDad.myConnection, dirLV, _
    "SELECT SYSID,pPONO,CONVERT(char(9),pDATE,6),CONVERT(char(9),pREQDELDATE,6) from s3POMAIN WHERE CONVERT(VARCHAR(50),pPONO) like '%" & s3GBCode.CheckString(tbRelPo.Text) & "%' AND pORDERED='Y' AND pSUPPNAME=" & tbSUPSYSID.Text & " ORDER BY pPONO DESC", False)

        Try
            tbRelPo.Text = mylist.SelectedItems(0).SubItems(1).Text
            tbRELPOSYSID.Text = mylist.SelectedItems(0).SubItems(0).Text
            ' Picking a PO enables the Update, Delete and Add buttons, and nothing in this handler
            ' disables them again.
            btnUpdateNote.Enabled = True
            btnDelItem.Enabled = True
            btAddPo.Enabled = True
            tbRelPo.BackColor = Color.Honeydew
        Catch ex As Exception

        End Try
        mylist.Dispose()


        Cursor.Current = Cursors.Default
    End Sub

    Private Function checknopo(ByVal POSYSID As String) As Long
        ' The result is 0 when the PO has no link; otherwise it is the SYSID of a link row in
        ' s3DISPATCHNOTEPOS. If there are several, it is whichever row the server returns first.
        Dim retvar As Long = 0
        Dim rec As Integer
        Dim SQL1 As New OleDb.OleDbCommand
        SQL1.Connection = myDad.myOleConnection
        SQL1.CommandText = "SELECT COUNT(SYSID) from s3DISPATCHNOTEPOS WHERE POID=" & POSYSID
        rec = SQL1.ExecuteScalar
        If rec > 0 Then
            SQL1.CommandText = "SELECT SYSID from s3DISPATCHNOTEPOS WHERE POID=" & POSYSID
            retvar = SQL1.ExecuteScalar
        End If
        checknopo = retvar
    End Function


    Private Sub btAddPo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddPo.Click
        ' Linking needs a current note, set by loading one from the list, and a PO from the
        ' picker.
        If tbDISPNOTESYSID.Text <> "" Then
            Dim Rest As Long
            If tbRELPOSYSID.Text <> "" Then
                Rest = checknopo(tbRELPOSYSID.Text)
                Dim AllowAdd As Boolean = True
                ' An existing link only triggers a warning. Answering 1 (Yes) continues, so the
                ' same PO can be linked to more than one note.
                If Rest > 0 Then
                    If s3GBCode.cMsgBox("YES", "NO", "This P.O. is assigned to a D.N." & Rest.ToString & " Continue?", "Add P.O.", True, False) = 1 Then
                    Else
                        AllowAdd = False
                    End If

                End If
                If AllowAdd Then
                    ' sets up command
                    Dim SQL1 As New OleDb.OleDbCommand
                    SQL1.Connection = myDad.myOleConnection
                    SQL1.CommandText = "INSERT INTO s3DISPATCHNOTEPOS (SYSID,DISPNOTEID,POID)" _
                    & " VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & "," & tbDISPNOTESYSID.Text _
                    & "," & tbRELPOSYSID.Text & ")"
                    Try

                        SQL1.ExecuteScalar()
                        s3GBCode.cMsgBoxOK("OK", "Created link", "Assign P.O. to D.N.", False, True)
                        tbRelPo.Text = ""
                        tbRELPOSYSID.Text = ""
                        ' Only after a successful insert is the PO box cleared and greyed and the
                        ' linked list reloaded.
                        LinkListRef()
                        tbRelPo.BackColor = Color.LightGray
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("OK", "Error :" & ex.ToString, "Cannot link P.O.", True, True)
                    End Try
                End If
            Else
                s3GBCode.cMsgBoxOK("OK", "Please select a valid Purchase Order", "Cannot add P.O.", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "You must either Save a New Note or Select one from the List before you can Add a Related P.O.", "Add Related P.O.", True, True)
        End If

    End Sub

    Private Sub btnDelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelItem.Click
        If lviewItems.CheckedItems.Count > 0 Then
            ' The access check is keyed on this form's name and the clicked button's name for the
            ' current user.
            If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
                For Each lvitem As ListViewItem In lviewItems.CheckedItems
                    Dim SQL1 As New OleDb.OleDbCommand
                    SQL1.Connection = myDad.myOleConnection
                    ' Only the link row is deleted; the purchase order itself is untouched.
                    SQL1.CommandText = "DELETE FROM s3DISPATCHNOTEPOS WHERE SYSID=" & lvitem.SubItems(5).Text
                    Try
                        SQL1.ExecuteScalar()
                        LinkListRef()
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("OK", "Error :" & ex.ToString, "Cannot remove P.O.", True, True)
                    End Try

                Next
            Else
                s3GBCode.cMsgBoxOK("OK", "You do not have access rights, contact I.T. or your superuser", "Access Denied", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "No P.O's are checked", "Cannot remove P.O.", True, True)
        End If
    End Sub

    Private Sub tbRecBy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbRecBy.KeyPress, tbRelPo.KeyPress, tbSup.KeyPress
        ' Any keypress in the three picker boxes greys the box, marking it as typed rather than
        ' picked until the picker is used again.
        sender.BackColor = Color.LightGray
    End Sub

    Private Sub btnUpdateNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateNote.Click
        ' This uses the same validation as creating a note, but without the duplicate
        ' dispatch-number check.
        If CheckFields() Then
            ' sets up command
            Dim SQL1 As New OleDb.OleDbCommand
            SQL1.Connection = myDad.myOleConnection
            Try
                ' Every header field is rewritten on the note whose SYSID is in tbDISPNOTESYSID,
                ' formatted the same way as in the insert.
                SQL1.CommandText = "UPDATE s3DISPATCHNOTES SET DISPNO='" & s3GBCode.CheckString(tbDispatch.Text) _
                & "',RECBY=" _
                 & tbRecbySYSID.Text _
                 & ",RECDATE='" & Format(dtpDate.Value, "MM/dd/yyyy") _
                 & "',RECTIME='" & Format(CDate(tbTime.Text), "HH:mm:ss") _
                 & "',SUPPLIER=" & tbSUPSYSID.Text _
                 & " WHERE SYSID=" & tbDISPNOTESYSID.Text
                SQL1.ExecuteScalar()
                s3GBCode.cMsgBoxOK("OK", "Updated Note", "Update Note", False, True)
                tbSup.Text = ""
                tbDispatch.Text = ""
                tbRecBy.Text = ""
                tbRelPo.Text = ""
                tbTime.Text = ""
                tbSUPSYSID.Text = ""
                Me.btnRefresh.PerformClick()
                tbRecBy.BackColor = Color.LightGray
                tbSup.BackColor = Color.LightGray
                tbRelPo.BackColor = Color.LightGray
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "Error :" & ex.ToString, "Cannot update note", True, True)
            End Try

        Else
            s3GBCode.cMsgBoxOK("OK", "Please fill in all the fields", "Cannot update note", True, True)
        End If
    End Sub

    Private Function isViewGRN(ByVal dispName As String) As Boolean
        isViewGRN = False
        ' Every tab is checked. The result is True if any tab caption equals dispName exactly.
        For i As Int16 = 0 To tcNotes.TabCount - 1
            If tcNotes.TabPages(i).Text = dispName Then
                isViewGRN = True
            End If
        Next
    End Function

    Private Function getTabIndex(ByVal TabName As String) As Int16
        ' A later match overwrites an earlier one, so the last matching tab wins. A result of 0
        ' cannot tell the first tab from no match; isViewGRN answers that question.
        getTabIndex = 0
        For i As Int16 = 0 To tcNotes.TabCount - 1
            If tcNotes.TabPages(i).Text = TabName Then
                getTabIndex = i
            End If
        Next
    End Function

End Class
