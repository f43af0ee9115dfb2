' Lets a user look up a made-in stock code, pick its colour, range, reason and batch number, and
' record missing parts for each made-in bill-of-materials child of that code. It also lists the
' missing parts recorded over the past seven days. The parent form in myDad supplies the ADO and
' OLE DB connections and the user id. Lookups feed one another: btFind fills tbSYSID, the colour
' and range drop-downs filter on it, and picking a colour fills tbCOLSYS. cbReason and cbReasonSys
' are parallel lists kept in step by index. FormStart or Refresh fills the list, and a successful
' send reloads it.
Imports ADODB
Public Class frmMillMiss
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' myDad must be set before FormStart or any lookup runs, since every query reads its
    ''' connections and UserId. Without it each handler hits a null reference.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' myMum is used only on disposal, where its bMiss flag is cleared.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' -1 matches no real column, so the first click on any header starts an ascending sort.
    ''' </summary>
    Dim sortColumn As Integer = -1

    ''' <summary>
    ''' Fills the client area with a diagonal gradient from white to the stdCRed/stdCGreen/stdCBlue
    ''' colour. Because of On Error Resume Next, a failure here leaves just the base background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim gBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(gBrush, Me.ClientRectangle)
        gBrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try. A missing myMum therefore does not stop DelUserScreen
    ''' from running.
    ''' </summary>
    Private Sub frmMillMiss_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bMiss = False
        Catch ex As Exception
        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Load does not call GetMissing, so the list stays empty until the owner calls FormStart or
    ''' the user clicks Refresh.
    ''' </summary>
    Public Sub FormStart()
        Call GetMissing()
    End Sub

    ''' <summary>
    ''' Handles Load, not Activated, so Skin runs once when the form loads rather than on each
    ''' activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' A blank search box only shows a message. Otherwise the text is matched anywhere in sOURCODE,
    ''' and only made-in stock is offered. For example, "AB" matches "XABY1".
    ''' </summary>
    Private Sub btFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFind.Click
        If Trim(tbPartID.Text) <> "" Then
            Dim PickStoptions As String
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Single quotes are doubled so a typed apostrophe stays inside the LIKE literal.
            PickStoptions = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKTYPES.sTYPECODE, s3STOCKDESCRIPTION.sSTOCKID FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE '%" & Replace(tbPartID.Text, "'", "''") & "%') AND (s3STOCKDESCRIPTION.sMADEIN = 'True')"

            ' The column order matches the SELECT order, so SubItems(3) is sSTOCKID, which goes
            ' into tbSYSID.
            Dim myPickList As New ListView
            myPickList.Columns.Add("Code", 25, HorizontalAlignment.Left)
            myPickList.Columns.Add("Description", 35, HorizontalAlignment.Left)
            myPickList.Columns.Add("Type", 10, HorizontalAlignment.Left)
            myPickList.Columns.Add("ID", 15, HorizontalAlignment.Left)
            Dim lvPick As ListView
            With myDad
                lvPick = DbPickerNoTick("Select a Code or Click Ok to Exit", .myConnection, myPickList, PickStoptions, False)
            End With
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' If the picker closes with nothing selected, all three fields keep their earlier
            ' values, including any earlier tbSYSID.
            If lvPick.SelectedItems.Count > 0 Then
                tbPartID.Text = lvPick.SelectedItems.Item(0).SubItems(0).Text
                tbDesc.Text = lvPick.SelectedItems.Item(0).SubItems(1).Text
                tbSYSID.Text = lvPick.SelectedItems.Item(0).SubItems(3).Text
            End If

            lvPick.Dispose()
            myPickList.Dispose()
        Else
            cMsgBoxOK("Ok", "You must Enter a Code or Part Code to search on.", "No Code", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Reloaded on every drop-down with the colours linked to the stock id in tbSYSID. The id is
    ''' placed in the SQL as a bare number, so an empty tbSYSID makes Open throw and the box shows
    ''' "Not Found". An empty result makes MoveFirst throw, with the same outcome.
    ''' </summary>
    Private Sub tbColour_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbColour.DropDown
        Dim sSQL As String = "Select s3COLOURS.cNAME FROM s3STOCKCOLOURS INNER JOIN " & _
     " s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID" & _
     " WHERE(s3STOCKCOLOURS.sSTOCKID = " & tbSYSID.Text & ")" & _
     " ORDER BY s3COLOURS.cNAME"
        tbColour.Items.Clear()
        Dim myRecordSet As New ADODB.Recordset
        myRecordSet.ActiveConnection = myDad.myConnection

        Try
            myRecordSet.Open(sSQL)
            myRecordSet.MoveFirst()
            While Not myRecordSet.EOF
                tbColour.Items.Add(myRecordSet.Fields("cNAME").Value.ToString)
                myRecordSet.MoveNext()
            End While
        Catch ex As Exception
            tbColour.Text = "Not Found"
        Finally
            ' Open may have failed, so the recordset is closed only if it is actually open.
            If myRecordSet.State = ADODB.ObjectStateEnum.adStateOpen Then myRecordSet.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists the ranges costed for the stock id in tbSYSID, with the same "Not Found" handling as
    ''' the colour list.
    ''' </summary>
    Private Sub tbRange_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRange.DropDown
        Dim sSQL As String = "SELECT     s3RANGES.rRANGENAME"
        sSQL &= " FROM         s3RANGES INNER JOIN"
        sSQL &= " s3STOCKRANGECOSTING ON s3RANGES.SYSID = s3STOCKRANGECOSTING.sRANGEID"
        sSQL &= " WHERE(s3STOCKRANGECOSTING.sSTOCKID = " & tbSYSID.Text & ")"
        sSQL &= " ORDER BY s3RANGES.rRANGENAME"
        tbRange.Items.Clear()

        Dim bTrue As Boolean = False
        Dim myRecordSet As New ADODB.Recordset
        myRecordSet.ActiveConnection = myDad.myConnection
        Try
            myRecordSet.Open(sSQL)
            myRecordSet.MoveFirst()
            While Not myRecordSet.EOF
                ' If any returned range is named "NOT REQUIRED", that text is preselected once the
                ' loop finishes. The user can still pick another range.
                If myRecordSet.Fields("rRANGENAME").Value = "NOT REQUIRED" Then bTrue = True
                tbRange.Items.Add(myRecordSet.Fields("rRANGENAME").Value.ToString)
                myRecordSet.MoveNext()
            End While
            If bTrue Then tbRange.Text = "NOT REQUIRED"
        Catch ex As Exception
            tbRange.Text = "Not Found"
        Finally
            If myRecordSet.State = ADODB.ObjectStateEnum.adStateOpen Then myRecordSet.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Turns the chosen colour name into its SYSID in tbCOLSYS, which both inserts send as COLORID.
    ''' On failure the box text becomes "Not Found", which tbSend_Click then rejects.
    ''' </summary>
    Private Sub tbColour_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbColour.SelectedIndexChanged
        Dim sSql As String = "Select SYSID FROM S3COLOURS WHERE cNAME ='" & Replace(tbColour.Text, "'", "''") & "'"
        Dim myRecordSet As New ADODB.Recordset
        myRecordSet.ActiveConnection = myDad.myConnection
        Try
            myRecordSet.Open(sSql)
            myRecordSet.MoveFirst()
            tbCOLSYS.Text = myRecordSet.Fields("SYSID").Value.ToString
        Catch ex As Exception
            tbColour.Text = "Not Found"
        Finally
            If myRecordSet.State = ADODB.ObjectStateEnum.adStateOpen Then myRecordSet.Close()
        End Try
    End Sub
    Private Sub tbColour_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbColour.TextChanged

    End Sub

    ''' <summary>
    ''' Each check runs only while bErr is still False, so the user sees just the first failure. The
    ''' order is colour, quantity, product, reason, then batch number.
    ''' </summary>
    Private Sub tbSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSend.Click
        Dim bErr As Boolean = False

        If Not bErr Then
            ' The colour must come from the list (SelectedIndex >= 0), not be typed, and must not
            ' be the "Not Found" marker left by a failed lookup.
            If Trim(tbColour.Text) = "" Or tbColour.SelectedIndex < 0 Or tbColour.Text = "Not Found" Then
                bErr = True
                cMsgBoxOK("Ok", "You must Select a Colour from the List.", "Colour Error", False, False)
            End If
        End If

        If Not bErr Then
            ' Val reads only the leading number: "3x" gives 3 and passes, while "abc" gives 0 and
            ' is rejected.
            If Val(tbQTY.Text) < 1 Then
                bErr = True
                cMsgBoxOK("Ok", "You must Enter a Qty to Send.", "Qty Error", False, False)
                tbQTY.Focus()
                tbQTY.SelectAll()
            End If
        End If

        If Not bErr Then
            If tbSYSID.Text = "" Then
                bErr = True
                cMsgBoxOK("Ok", "You must Select a Valid Product Code.", "Code Error", False, False)
                tbPartID.Focus()
                tbPartID.SelectAll()
            End If
        End If

        If Not bErr Then
            If Trim(cbReason.Text) = "" Then
                bErr = True
                cMsgBoxOK("Ok", "You must Select a Valid Reason.", "Reason Error", False, False)
                cbReason.Focus()
            End If
        End If

        If Not bErr Then
            ' Zero counts as missing, and so does a value Val cannot read.
            If Trim(txtBatchNo.Text) = "" Or Val(txtBatchNo.Text) = 0 Then
                bErr = True
                cMsgBoxOK("Ok", "You must Enter a Valid Batch No.", "Batch No Error", False, False)
                txtBatchNo.Focus()
                txtBatchNo.SelectAll()
            Else
                Dim intSeed As Long = 0
                Dim strSQL As String
                Dim Rs As ADODB.Recordset
                ' Takes bSEED from the newest s3BATCHSEED row by bIDDATE. If the table is empty,
                ' intSeed stays 0.
                strSQL = "SELECT TOP 1 * FROM s3BATCHSEED ORDER BY bIDDATE DESC"
                Rs = New ADODB.Recordset
                Rs.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If Rs.RecordCount > 0 Then intSeed = Rs.Fields("bSEED").Value
                Rs.Close()

                ' A batch number above the latest seed is rejected. With seed 120, entering 121
                ' fails and 120 passes. With an empty seed table, every nonzero batch fails.
                If txtBatchNo.Text > intSeed Then
                    bErr = True
                    cMsgBoxOK("Ok", "The Batch No you have entered is not a valid one.", "Batch No Error", False, False)
                    txtBatchNo.Focus()
                    txtBatchNo.SelectAll()
                End If
            End If
        End If

        If Not bErr Then
            ' Nothing is written unless cMsgBox returns 1 for the Yes/No prompt.
            If cMsgBox("Yes", "No", "Send missing parts to cutting list?", "Missing Parts", False, False) = 1 Then
                Dim myRs As New ADODB.Recordset
                ' Picks the bill-of-materials children of the chosen stock. Because the WHERE
                ' tests sMADEIN, children with no matching description row are dropped even though
                ' the join is an outer join.
                Dim sSQL As String = "SELECT s3BILLOFMATERIALS.SYSID, s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, " & _
                            "s3BILLOFMATERIALS.bQTY, " & _
                            "s3BILLOFMATERIALS.bHANDING, s3STOCKDESCRIPTION.sMADEIN " & _
                            "FROM s3BILLOFMATERIALS LEFT OUTER JOIN " & _
                            "s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bCHILD = s3STOCKDESCRIPTION.sSTOCKID " & _
                            "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & tbSYSID.Text & ")" & " AND (s3STOCKDESCRIPTION.sMADEIN = 'True')"

                myRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                ' With no qualifying children, no row is written and no message appears, and the
                ' product fields are left as they were.
                If myRs.RecordCount > 0 Then
                    Dim myCommand As New OleDb.OleDbCommand
                    Try
                        While Not myRs.EOF
                            ' The range id comes from the text in tbRange. It is looked up again
                            ' for each child row.
                            Dim intRangeID As Integer = _
                            GetID("SYSID", "S3RANGES", "RRANGENAME = '" & Replace(tbRange.Text, "'", "''") & "'", myDad)

                            ' OLE DB parameters are positional, so the AddWithValue calls must
                            ' follow the column order in the statement. ORDERID is fixed at -1
                            ' here.
                            sSQL = "INSERT INTO s3ORDERMISSING (COLORID,PARTID,QTY,ORDERID,RANGEID) VALUES (?,?,?,-1,?)"

                            myCommand.Connection = myDad.myOleConnection
                            myCommand.CommandText = sSQL
                            myCommand.Parameters.Clear()
                            myCommand.Parameters.AddWithValue("?", tbCOLSYS.Text)
                            myCommand.Parameters.AddWithValue("?", myRs.Fields("bCHILD").Value.ToString)
                            ' Each child's quantity is the quantity to send times its BOM
                            ' quantity. For example, 3 × bQTY 2 gives 6.
                            myCommand.Parameters.AddWithValue("?", (Val(tbQTY.Text) * myRs.Fields("bQTY").Value).ToString)
                            myCommand.Parameters.AddWithValue("?", intRangeID)
                            myCommand.ExecuteScalar()

                            ' This second row goes to s3MISSINGLIST, the table GetMissing reads,
                            ' so the new entries appear after the refresh below.
                            sSQL = "INSERT INTO s3MISSINGLIST (COLORID,PARTID,QTY,BATCHNO,sUSER,sTIME,REASON,RANGEID) VALUES (?,?,?,?,?,?,?,?)"

                            myCommand.Connection = myDad.myOleConnection
                            myCommand.CommandText = sSQL
                            myCommand.Parameters.Clear()
                            myCommand.Parameters.AddWithValue("?", tbCOLSYS.Text)
                            myCommand.Parameters.AddWithValue("?", myRs.Fields("bCHILD").Value.ToString)
                            myCommand.Parameters.AddWithValue("?", (Val(tbQTY.Text) * myRs.Fields("bQTY").Value).ToString)
                            myCommand.Parameters.AddWithValue("?", txtBatchNo.Text)
                            myCommand.Parameters.AddWithValue("?", myDad.UserId.ToString)
                            ' sTIME is written as MM/dd/yyyy HH:mm:ss, the same form GetMissing
                            ' uses for its date bounds.
                            myCommand.Parameters.AddWithValue("?", Format(Now, "MM/dd/yyyy HH:mm:ss"))
                            ' cbReasonSys is kept at the same index as cbReason, so its text is
                            ' the SYSID of the chosen reason.
                            myCommand.Parameters.AddWithValue("?", cbReasonSys.Text)
                            myCommand.Parameters.AddWithValue("?", intRangeID)
                            myCommand.ExecuteScalar()
                            myRs.MoveNext()
                        End While
                        GetMissing()
                        cMsgBoxOK("Ok", "The Missing Parts were Added to the List.", "Success", False, True)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Sending the Missing Parts.", "Error", False, False)
                    End Try
                    ' The product fields are cleared after both success and failure, so the next
                    ' send needs a new Find. Colour, quantity, reason and batch are kept.
                    tbSYSID.Text = ""
                    tbPartID.Text = ""
                    tbDesc.Text = ""
                End If
                myRs.Close()
            End If
        End If
    End Sub

    Private Sub tbPartID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPartID.KeyDown
        ' Enter runs the search.
        If e.KeyValue = Keys.Enter Then btFind.PerformClick()
    End Sub

    ''' <summary>
    ''' Reasons load only the first time the list opens, while it is empty. Both lists are filled in
    ''' the same order, so an index in one matches the other.
    ''' </summary>
    Private Sub cbReason_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbReason.DropDown
        If cbReason.Items.Count < 1 Then
            cbReason.Items.Clear()
            cbReasonSys.Items.Clear()
            Dim myRs As New ADODB.Recordset
            myRs.ActiveConnection = myDad.myConnection

            ' Open sits outside the Try, so a failing query here is not caught by this handler.
            myRs.Open("SELECT * from s3MISSREASON order by REASON")
            Try
                While Not myRs.EOF
                    cbReason.Items.Add(myRs.Fields("Reason").Value.ToString)
                    cbReasonSys.Items.Add(myRs.Fields("SYSID").Value.ToString)
                    myRs.MoveNext()
                End While
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub cbReason_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbReason.SelectedIndexChanged
        ' Copies the reason's index to the hidden SYSID list that the insert reads.
        cbReasonSys.SelectedIndex = cbReason.SelectedIndex
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetMissing()
    End Sub
    ''' <summary>
    ''' Rebuilds lvMissing from s3MISSINGLIST. The right join to s3STAFF keeps rows with no matching
    ''' user. The nested inner joins add code, material and dimensions only where the whole
    ''' structure, description and material chain matches.
    ''' </summary>
    Private Sub GetMissing()
        Dim Rs As New ADODB.Recordset
        Try
            Dim strSQL As String = ""

            ' The window runs from now minus seven days to now, to the second. Rows timed later
            ' than now are left out.
            strSQL = "SELECT s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, s3MATERIALTYPE.sDESCRIPTION, " & _
                "s3MISSINGLIST.QTY, s3STOCKSTRUCTURE.sX, " & _
                "s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3STAFF.FORENAME, " & _
                "s3STAFF.SURNAME, s3MISSINGLIST.sTIME, s3MISSREASON.REASON, s3MISSINGLIST.BATCHNO,S3RANGES.RRANGENAME " & _
                "FROM s3STAFF RIGHT OUTER JOIN s3MISSINGLIST ON s3STAFF.USERid = s3MISSINGLIST.sUSER " & _
                "LEFT OUTER JOIN s3MISSREASON ON s3MISSINGLIST.REASON = s3MISSREASON.SYSID " & _
                "LEFT OUTER JOIN s3STOCKSTRUCTURE INNER JOIN s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID " & _
                "= s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE " & _
                "= s3MATERIALTYPE.SYSID ON s3MISSINGLIST.PARTID = s3STOCKDESCRIPTION.sSTOCKID " & _
                "LEFT OUTER JOIN s3COLOURS ON s3MISSINGLIST.COLORID = s3COLOURS.SYSID " & _
                "LEFT OUTER JOIN S3RANGES ON S3MISSINGLIST.RANGEID = S3RANGES.SYSID " & _
                "WHERE s3MISSINGLIST.sTIME>='" & Format(Now.AddDays(-7), "MM/dd/yyyy HH:mm:ss") & _
                "' AND s3MISSINGLIST.sTIME <='" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "' ORDER BY s3MISSINGLIST.sTIME DESC"

            ' A keyset cursor is used so RecordCount holds the real row count checked below.
            Rs.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            ' The list is cleared only after Open succeeds, so a failed query leaves the previous
            ' rows on screen.
            lvMissing.Items.Clear()

            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                While Not Rs.EOF
                    Dim newItem As New ListViewItem
                    ' A new item starts with one subitem. Each Add("") creates the next slot
                    ' before it is set, giving 12 columns in SELECT order.
                    newItem.SubItems(0).Text = FixNull(Rs.Fields("cNAME").Value)
                    newItem.SubItems.Add("")
                    newItem.SubItems(1).Text = FixNull(Rs.Fields("sOURCODE").Value)
                    newItem.SubItems.Add("")
                    newItem.SubItems(2).Text = FixNull(Rs.Fields("sDESCRIPTION").Value)
                    newItem.SubItems.Add("")
                    newItem.SubItems(3).Text = FixNullInt(Rs.Fields("QTY").Value)
                    newItem.SubItems.Add("")
                    newItem.SubItems(4).Text = FixNullDbl(Rs.Fields("sX").Value)
                    newItem.SubItems.Add("")
                    newItem.SubItems(5).Text = FixNullDbl(Rs.Fields("sY").Value)
                    newItem.SubItems.Add("")
                    newItem.SubItems(6).Text = FixNullDbl(Rs.Fields("sZ").Value)
                    newItem.SubItems.Add("")
                    newItem.SubItems(7).Text = FixNull(Rs.Fields("FORENAME").Value) + " " + _
                        FixNull(Rs.Fields("SURNAME").Value)
                    newItem.SubItems.Add("")
                    ' Shown as dd/MM/yyyy HH:mm, though it is stored and filtered as MM/dd/yyyy.
                    newItem.SubItems(8).Text = Format(Rs.Fields("sTIME").Value, _
                        "dd/MM/yyyy HH:mm")
                    newItem.SubItems.Add("")
                    newItem.SubItems(9).Text = FixNull(Rs.Fields("REASON").Value)
                    newItem.SubItems.Add("")
                    ' A DBNull value's ToString gives an empty string, so a missing batch or range
                    ' shows blank.
                    newItem.SubItems(10).Text = Rs.Fields("BATCHNO").Value.ToString
                    newItem.SubItems.Add("")
                    newItem.SubItems(11).Text = Rs.Fields("RRANGENAME").Value.ToString
                    lvMissing.Items.Add(newItem)
                    Rs.MoveNext()
                End While
            End If
            Rs.Close()
        Catch ex As Exception
            ' After any failure the user sees a message, and the recordset is closed only if it is
            ' still open.
            cMsgBoxOK("Ok", "There was an Error Retrieving the Missing Items Over the Last 7 Days.", "Error", False, False)
            If Rs.State = ADODB.ObjectStateEnum.adStateOpen Then Rs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only digit keys and backspace (character code 8) get through. Any other key is marked
    ''' Handled and never reaches the box. Pasted text does not pass through KeyPress.
    ''' </summary>
    Private Sub txtBatchNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBatchNo.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Asc(e.KeyChar).ToString = 8 Then
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub txtBatchNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBatchNo.TextChanged

    End Sub

    ''' <summary>
    ''' A new column always starts ascending, and clicking the same column flips the order. The
    ''' comparer is built with the clicked column and the order just chosen.
    ''' </summary>
    Private Sub lvMissing_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvMissing.ColumnClick
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            lvMissing.Sorting = SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If lvMissing.Sorting = SortOrder.Ascending Then
                lvMissing.Sorting = SortOrder.Descending
            Else
                lvMissing.Sorting = SortOrder.Ascending
            End If
        End If

        ' Call the sort method to manually sort.
        lvMissing.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object setting the column and order to sort by.
        lvMissing.ListViewItemSorter = New ListViewItemComparer( _
           e.Column, lvMissing.Sorting)
    End Sub
    ''' <summary>
    ''' The hovered control's Text is the help title. "Help" is used when reading Text throws or
    ''' returns an empty string.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim HelpString As String
        Try
            HelpString = sender.Text
        Catch
            HelpString = "Help"
        End Try
        If HelpString = "" Then HelpString = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, HelpString, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and hooks DoHelp to MouseHover on every control,
    ''' containers included, so hovering anywhere opens help for that control's Name.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cCont As Control
        For Each cCont In ParentCont.Controls
            If cCont.Controls.Count > 0 Then ItterateControls(cCont)
            Try
                AddHandler cCont.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Runs once at load, so controls added to the form later get no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
