' Starts the sales-order form and supplies its lookup helpers. FormStart fills the handing and
' decimal-end boxes and resets the order-search filters, which immediately refreshes the order
' list. It then reads several settings from s3ZCONST and loads an order when a number is passed.
' Combo boxes and the title, handing and item arrays are filled from ADODB recordsets opened on
' myDad.myConnection, and ShowLookUp turns a picker choice into a displayed code plus a returned
' numeric id. For both the main and the delivery address, AddressFilter builds a WHERE clause for
' PopAddressLISTView, and a selected row is copied into the address boxes by the matching Use
' button.
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on form Load, applying s3GBCode.Skin and then agTranslate.DoTranslate to the whole form
    ''' before the user sees it.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s3GBCode.Skin(Me)
        agTranslate.DoTranslate(Me)
    End Sub
    Private Sub frmSalesNew_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each reset sits in its own Try so that a failure in one does not stop the later ones;
        ' exceptions are dropped silently.
        Try
            mymum.bSalesNew = False
        Catch ex As Exception
        End Try
        Try
            ' Passes the form's Tag, myDad and 0 to s3GBCode.DelUserScreen during disposal.
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
        Try
            mymum1.bSalesNew = False
        Catch ex As Exception
        End Try
    End Sub
    Public Sub FormStart(Optional ByVal myOrdNo As String = "")
        ' Only users with SecClear of 9 or more get the cbOverride box; below that it keeps its
        ' designer visibility.
        If myDad.SecClear >= 9 Then
            cbOverride.Visible = True
        End If

        PopHanding(cboxItemHanding)
        PopDecEnd(cboxItemDecEnd, "")
        PopDecEndHand(cboxItemDecHand)
        ' Resetting the dates also clicks btnRefreshSOrds, so the order list is queried here,
        ' before any order passed in is loaded below.
        ResetDates()
        ' Each setting is the sVAL text of the s3ZCONST row with the given NAME, kept in a form
        ' field for later use.
        sSalesCalcCusts = GetText("s3ZCONST", "sVAL", "NAME='SALESCALCCUSTS'")
        sSalesUseOutletDisc = GetText("s3ZCONST", "sVAL", "NAME='SALESUSEOUTLETDISC'")
        myPhantomItemTypes = GetText("s3ZCONST", "sVAL", "NAME='SO_ADDAS1_TYPES'")
        sIgnoreNOTREQCheck = GetText("s3ZCONST", "sVAL", "NAME='IGNORE_NOTREQ_TYPES'")

        ' An empty order number leaves the form blank; otherwise iOrdNo is set first because
        ' GetOrder receives it as its argument.
        If myOrdNo <> "" Then
            iOrdNo = myOrdNo
            GetOrder(iOrdNo)
        End If
    End Sub 'FormStart
    Private Sub ResetDates()
        ' Search window covers the last five days up to now; for example, opened on the 10th it
        ' runs from the 5th at the same time of day.
        dtpSOFrom.Value = Now.AddDays(-5)
        dtpSOTo.Value = Now
        rbOrdDate.Checked = True
        cboxSOrdStatus.Text = "ALL"
        cboxSOutlets.Text = "ALL"
        cboxSMainOrdType.Text = "ALL"
        cboxSOCustType.Text = "ALL"
        chkboxToFollow.Checked = False
        ' The click runs the refresh handler synchronously, so the list reflects these default
        ' filters as soon as ResetDates returns.
        btnRefreshSOrds.PerformClick()
    End Sub
    ''' <summary>
    ''' Fills a combo box with one field from every row of mySQL, optionally preceded by an "ALL"
    ''' entry.
    ''' </summary>
    Private Sub PopComboBox(ByVal myCombobox As ComboBox, ByVal mySQL As String, ByVal myShowField As String, Optional ByVal bAddALLText As Boolean = True)
        Try
            Dim rs As New ADODB.Recordset
            rs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            ' With no rows the old items are not cleared, so the box keeps whatever it showed
            ' before.
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                myCombobox.Items.Clear()
                If bAddALLText = True Then
                    myCombobox.Items.Add("ALL")
                End If
                For i As Short = 0 To rs.RecordCount - 1
                    myCombobox.Items.Add(rs.Fields(myShowField).Value)
                    rs.MoveNext()
                Next
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Box Choices.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a picker built from mySQL and puts the chosen code into myControl. It returns the
    ''' chosen row's id, 0 when rows existed but nothing was picked, and -666 when the query
    ''' returned no rows at all.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control) As Long
        Cursor.Current = Cursors.WaitCursor
        Dim myOutput As Long = 0
        Dim lview As New ListView
        Dim i As Short = 0
        Dim mystring As String = ""
        ' Splits myColumns on commas into list-view columns. Each column closed by a comma is 40
        ' wide and the final one is 15. For example, "CODE,DESC,ID" gives CODE(40), DESC(40),
        ' ID(15); an empty string adds no columns.
        For i = 1 To Len(myColumns)
            If Mid(myColumns, i, 1) <> "," Then
                mystring = mystring & Mid(myColumns, i, 1)
            Else
                lview.Columns.Add(mystring, 40, HorizontalAlignment.Left)
                mystring = ""
            End If
            If i = Len(myColumns) Then
                lview.Columns.Add(mystring, 15, HorizontalAlignment.Left)
            End If
        Next i
        Dim myreslistview As ListView = s3GBCode.DbPickerNoTick("Please Select an Item", myDad.myConnection, lview, mySQL, False)
        Cursor.Current = Cursors.Default
        'Get the Correct sysId for the given code that is selected on the listview.
        If myreslistview.SelectedItems.Count > 0 Then
            ' For these controls the picker's id sits in the third column, so it is read from
            ' SubItems(2) instead of SubItems(1).
            If myControl.Name = "txtDefHandle" Or _
            myControl.Name = "txtItemHandle" Or _
            myControl.Name = "txtDefWorktop" Or _
            myControl.Name = "tbCarcCopy" Or _
            myControl.Name = "txtOutlet" Or _
            myControl.Name = "txtDefCarcass" Or _
            myControl.Name = "txtItemCarcass" Or _
            myControl.Name = "txtDefDrawerHandle" Or _
            myControl.Name = "txtItemDrawerHandle" Or _
            myControl.Name = "tbWtopCopy" Or _
            myControl.Name = "tbDefDoorCopy" Or _
            myControl.Name = "tbDefDrawerCopy" Then

                myControl.Text = myreslistview.SelectedItems(0).SubItems(0).Text
                myOutput = CLng(myreslistview.SelectedItems(0).SubItems(2).Text)
            Else
                myControl.Text = myreslistview.SelectedItems(0).SubItems(0).Text
                Try
                    ' For other controls a non-numeric second column leaves the output at 0
                    ' instead of raising.
                    myOutput = CLng(myreslistview.SelectedItems(0).SubItems(1).Text)
                Catch ex As Exception
                End Try
            End If
            ' Choosing a new source master makes any chosen source detail stale, so both its text
            ' and its id are cleared.
            If myControl.Name = "txtSourceMaster" Then
                txtSourceDetail.Text = ""
                iSourceDetailID = 0
            End If
            ' Customer collection lookups use a different layout: the displayed text comes from
            ' the third column and the id from the sixth.
            If myControl.Name = "txtCustCollection" Then
                myControl.Text = myreslistview.SelectedItems(0).SubItems(2).Text
                myOutput = CLng(myreslistview.SelectedItems(0).SubItems(5).Text)
            End If
            If myControl.Name = "txtOutlet" Then
                ' A "YES" in the second column means changing to this outlet needs a valid
                ' security code. Without one, the previous outlet name is restored, the outlet id
                ' label and the return value become 0, and the user is told why.
                If myreslistview.SelectedItems(0).SubItems(1).Text = "YES" Then
                    If CheckSecCode() = 0 Then
                        myOutput = 0
                        lblOUTLETID.Text = myOutput
                        txtOutlet.Text = sOldOutletName
                        s3GBCode.cMsgBoxOK("Ok", "You cannot change the Outlet for this Order as the Security Code is not Valid.", "Security Error", False, False)
                    End If
                End If
            End If
        Else
            If myreslistview.Items.Count = 0 Then
                myOutput = -666
            End If
        End If
        Return myOutput
    End Function
    ''' <summary>
    ''' Returns the number of unused security codes that belong to the logged-in user and equal
    ''' txtSecCode; callers treat 0 as invalid. The code is not marked used here.
    ''' </summary>
    Private Function CheckSecCode() As Short
        Dim myOutput As Short = 0
        Dim rs As New ADODB.Recordset
        Dim sSQL As String = ""
        sSQL = "SELECT COUNT(s3SECCODES.SYSID) AS CNT FROM s3SECCODES INNER JOIN " & _
               "s3STAFF ON s3SECCODES.sSTAFFID = s3STAFF.SYSID " & _
               "WHERE  (s3STAFF.USERid =" & Str(myDad.UserId) & ") AND " & _
               "(s3SECCODES.sCODE ='" & Replace(txtSecCode.Text, "'", "''") & "') AND " & _
               "(s3SECCODES.sUSED = 0)"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        ' COUNT always returns one row, so the returned number is what decides validity.
        If rs.RecordCount > 0 Then
            myOutput = rs.Fields("CNT").Value
        End If
        rs.Close()
        Return myOutput
    End Function
    ''' <summary>
    ''' Requeries s3TITLES on every call and refills both the combo box and arrTITLE. Entries line
    ''' up by index, so arrTITLE(i) describes item i of the box.
    ''' </summary>
    Private Sub PopTitle(ByVal myComboBox As ComboBox)
        Try
            Dim rs As New ADODB.Recordset
            Dim sSQL As String = "SELECT * FROM s3TITLES"
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                myComboBox.Items.Clear()
                ' ReDim to RecordCount gives RecordCount+1 slots; only 0 to RecordCount-1 are
                ' filled and the last keeps default values.
                ReDim arrTITLE(rs.RecordCount)
                For i As Short = 0 To rs.RecordCount - 1
                    arrTITLE(i).SYSID = rs.Fields("SYSID").Value
                    arrTITLE(i).n = rs.Fields("TITLE").Value
                    myComboBox.Items.Add(rs.Fields("TITLE").Value)
                    rs.MoveNext()
                Next
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Titles.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the list view with postcode rows matching mySQLFilter. Column 0 is PCD, followed by
    ''' STR, DLO, TWN and CTT, which are the indices the Use buttons read back.
    ''' </summary>
    Private Sub PopAddressLISTView(ByVal myListView As ListView, ByVal mySQLFilter As String, ByVal myPanel As Panel, ByVal myBtn As Button, ByVal myLabel As Label)
        'This sub routine populates the list view which contains the address found by the Post Code search.
        Dim rs As New ADODB.Recordset
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim i As Integer
            Dim myCode As String
            ' mySQLFilter is inserted as given between the table name and ORDER BY, so it must be
            ' empty or a complete WHERE clause.
            Dim sSQL As String = "SELECT * FROM s3UKPOST " & mySQLFilter & " ORDER BY PCD ASC"
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If rs.RecordCount > 0 Then
                myListView.Items.Clear()
                rs.MoveFirst()
                For i = 1 To rs.RecordCount
                    myCode = rs.Fields("PCD").Value
                    Dim newLine As New ListViewItem(myCode)
                    ' FixNull is applied to every address column so that missing parts can be
                    ' placed in the list view.
                    newLine.SubItems.Add(s3GBCode.FixNull(rs.Fields("STR").Value))
                    newLine.SubItems.Add(s3GBCode.FixNull(rs.Fields("DLO").Value))
                    newLine.SubItems.Add(s3GBCode.FixNull(rs.Fields("TWN").Value))
                    newLine.SubItems.Add(s3GBCode.FixNull(rs.Fields("CTT").Value))
                    myListView.Items.AddRange(New ListViewItem() {newLine})
                    rs.MoveNext()
                Next
                myPanel.Visible = True
            Else
                myPanel.Visible = False
                s3GBCode.cMsgBoxOK("Ok", "There were no Addresses found that matched your search.", "No Addresses Found", False, False)
            End If
            ' The count label and the re-enabled button are updated whether or not rows were
            ' found, undoing the disabling done by AddressFilter.
            myLabel.Text = "Records Found (" & rs.RecordCount.ToString & ")"
            myBtn.Enabled = True
            Cursor.Current = Cursors.Default
            rs.Close()
        Catch ex As Exception
            ' State is a bit mask, so the recordset is closed only when the error came after a
            ' successful Open.
            If (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
                rs.Close()
            End If
            myBtn.Enabled = True
            Cursor.Current = Cursors.Default
            s3GBCode.cMsgBoxOK("Ok", "Error Populating List of Post Codes.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Loads s3ORDERHANDING into the combo box (codes only) and into arrHANDING (id, code and
    ''' description) at matching indices, sized the same way as arrTITLE.
    ''' </summary>
    Private Sub PopHanding(ByVal myComboBox As ComboBox)
        Try
            Dim rs As New ADODB.Recordset
            Dim sSQL As String = "SELECT * FROM s3ORDERHANDING"
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                myComboBox.Items.Clear()
                ReDim arrHANDING(rs.RecordCount)
                For i As Short = 0 To rs.RecordCount - 1
                    arrHANDING(i).SYSID = rs.Fields("SYSID").Value
                    arrHANDING(i).CODE = rs.Fields("hCODE").Value
                    arrHANDING(i).DESC = rs.Fields("hDESCRIPTION").Value
                    myComboBox.Items.Add(rs.Fields("hCODE").Value)
                    rs.MoveNext()
                Next
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Handing.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the SYSID of the first row whose myFieldName equals myValue, or 0 when none match.
    ''' Only the value has its quotes doubled; table and field names are inserted as passed.
    ''' </summary>
    Private Function GetSYSIDFromString(ByVal myTableName As String, ByVal myFieldName As String, ByVal myValue As String) As Long
        Dim myOutput As Long = 0
        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset
        sSQL = "SELECT SYSID FROM " & myTableName & " WHERE " & myFieldName & "='" & Replace(myValue, "'", "''") & "'"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            myOutput = rs.Fields("SYSID").Value
        End If
        rs.Close()
        Return myOutput
    End Function
    Private Sub cboxContactTitleDel_DropDown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Requeries the titles each time the list opens, so the choices follow the current
        ' contents of s3TITLES.
        PopTitle(cboxContactTitleDel)
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pPostCodes.Visible = False
        btnUseDetails.Enabled = False
    End Sub
    Private Sub btnUseDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseDetails.Click
        ' Reads SelectedItems(0) without a check; this relies on the button being enabled only
        ' while a row is selected.
        txtStreet.Text = lviewAddresses.SelectedItems(0).SubItems(1).Text
        txtLocality.Text = lviewAddresses.SelectedItems(0).SubItems(2).Text
        txtTown.Text = lviewAddresses.SelectedItems(0).SubItems(3).Text
        txtCounty.Text = lviewAddresses.SelectedItems(0).SubItems(4).Text
        txtPostCode.Text = lviewAddresses.SelectedItems(0).SubItems(0).Text
        pPostCodes.Visible = False
        btnUseDetails.Enabled = False
    End Sub
    Private Sub lviewPostCodes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewAddresses.SelectedIndexChanged
        ' Keeps btnUseDetails enabled exactly when a row is selected, which protects the unchecked
        ' SelectedItems(0) read in its click handler.
        If lviewAddresses.SelectedItems.Count > 0 Then
            btnUseDetails.Enabled = True
        Else
            btnUseDetails.Enabled = False
        End If
    End Sub
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
    End Sub
    ''' <summary>
    ''' Builds a WHERE clause from the filled-in address boxes and runs the postcode search. If
    ''' every box used here is empty, no query runs and the button is just re-enabled.
    ''' </summary>
    Private Sub AddressFilter(ByVal myAdd1 As TextBox, ByVal myAdd2 As TextBox, ByVal myAdd3 As TextBox, ByVal myAdd4 As TextBox, ByVal myAdd5 As TextBox, ByVal myPostCode As TextBox, ByVal myBtn As Button, ByVal myPanel As Panel, ByVal myLView As ListView, ByVal myLabel As Label)
        myBtn.Enabled = False
        ' Update repaints the disabled button at once, because the query that follows blocks the
        ' UI thread.
        myBtn.Update()
        myPanel.Visible = False
        Dim myFilter As String = ""
        Dim mySQLFilter As String = ""
        Dim bflagEmpty As Boolean = True
        ' bFlag is fixed True here, so each filled box adds a contains match (LIKE '%text%')
        ' rather than an exact match.
        Dim bFlag As Boolean = True
        If myAdd2.Text <> "" Then
            bflagEmpty = False
            If bFlag Then
                myFilter = myFilter & " AND STR like '%" & Replace(myAdd2.Text, "'", "''") & "%'"
            Else
                myFilter = myFilter & " AND STR = '" & Replace(myAdd2.Text, "'", "''") & "'"
            End If
        End If
        If myAdd3.Text <> "" Then
            bflagEmpty = False
            If bFlag Then
                myFilter = myFilter & " AND DLO like '%" & Replace(myAdd3.Text, "'", "''") & "%'"
            Else
                myFilter = myFilter & " AND DLO = '" & Replace(myAdd3.Text, "'", "''") & "'"
            End If
        End If
        If myAdd4.Text <> "" Then
            bflagEmpty = False
            If bFlag Then
                myFilter = myFilter & " AND TWN like '%" & Replace(myAdd4.Text, "'", "''") & "%'"
            Else
                myFilter = myFilter & " AND TWN = '" & Replace(myAdd4.Text, "'", "''") & "'"
            End If
        End If
        If myAdd5.Text <> "" Then
            bflagEmpty = False
            If bFlag Then
                myFilter = myFilter & " AND CTT like '%" & Replace(myAdd5.Text, "'", "''") & "%'"
            Else
                myFilter = myFilter & " AND CTT = '" & Replace(myAdd5.Text, "'", "''") & "'"
            End If
        End If
        If myPostCode.Text <> "" Then
            bflagEmpty = False
            If bFlag Then
                myFilter = myFilter & " AND PCD like '%" & Replace(myPostCode.Text, "'", "''") & "%'"
            Else
                myFilter = myFilter & " AND PCD = '" & Replace(myPostCode.Text, "'", "''") & "'"
            End If
        End If
        ' Drops the leading " AND" from the first condition. For example, street "High" and
        ' postcode "AB1" give " AND STR like '%High%' AND PCD like '%AB1%'", which becomes "WHERE
        ' STR like '%High%' AND PCD like '%AB1%'".
        If Mid(myFilter, 1, 4) = " AND" Then
            mySQLFilter = "WHERE " & Mid(myFilter, 5, Len(myFilter))
        End If
        If Not bflagEmpty Then
            PopAddressLISTView(myLView, mySQLFilter, myPanel, myBtn, myLabel)
        Else
            myBtn.Enabled = True
        End If
    End Sub
    Private Sub lviewAddresses_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewAddresses.DoubleClick
        ' A double-click does the same as the Use button, but only when a row is actually
        ' selected.
        If lviewAddresses.SelectedItems.Count > 0 Then
            btnUseDetails.PerformClick()
        End If
    End Sub
    Private Sub txtCustBudget_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCustBudget.KeyPress
        ' Lets digits and backspace (character code 8) through; every other key is swallowed by
        ' setting Handled.
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up a published stock item by code. Its range must be myRange or 'NOT REQUIRED', and
    ''' its colour must be myCarcass, 'NOT REQUIRED' or the default worktop text. The first match
    ''' fills the stock, range, carcass and type ids in arrPLANITITEMS(myIndex).
    ''' </summary>
    Private Function CheckPlanitItem(ByVal myCode As String, ByVal myRange As String, ByVal myCarcass As String, ByVal myIndex As Short) As String
        Dim rs As New ADODB.Recordset
        Dim myOutput As Long = 0
        Dim sSQL As String = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sOURCODE, " & _
                                    "s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sINGUIDE, s3STOCKDESCRIPTION.sMADEIN, " & _
                                    "s3STOCKDESCRIPTION.sTAGGED, s3STOCKDESCRIPTION.sPUBLISH, s3COLOURS.cNAME, s3RANGES.rRANGENAME, " & _
                                    "s3STOCKTYPES.sTYPECODE, s3RANGES.SYSID AS RANGEID, s3COLOURS.SYSID AS COLOURID " & _
                            "FROM s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN " & _
                                    "s3COLOURS LEFT OUTER JOIN s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID ON " & _
                                    "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKCOLOURS.sSTOCKID LEFT OUTER JOIN s3STOCKRANGECOSTING ON " & _
                                    "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN s3RANGES ON " & _
                                    "s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID " & _
                            "WHERE (s3STOCKDESCRIPTION.sOURCODE = '" & Replace(myCode, "'", "''") & "') AND " & _
                                  "(s3STOCKDESCRIPTION.sPUBLISH = 'True') AND (s3RANGES.rRANGENAME = '" & Replace(myRange, "'", "''") & "' OR " & _
                                  "s3RANGES.rRANGENAME = 'NOT REQUIRED') AND (s3COLOURS.cNAME = '" & Replace(myCarcass, "'", "''") & "' OR " & _
                                  "s3COLOURS.cNAME = 'NOT REQUIRED' OR s3COLOURS.cNAME='" & Replace(txtDefWorktop.Text, "'", "''") & "')"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        ' No match zeroes all four ids for that index, so results from an earlier lookup in the
        ' same slot cannot linger.
        If rs.RecordCount > 0 Then
            myOutput = rs.Fields("sSTOCKID").Value
            arrPLANITITEMS(myIndex).STOCKID = rs.Fields("sSTOCKID").Value
            arrPLANITITEMS(myIndex).RANGEID = rs.Fields("RANGEID").Value
            arrPLANITITEMS(myIndex).CARCID = rs.Fields("COLOURID").Value
            arrPLANITITEMS(myIndex).STOCKTYPE = rs.Fields("sTYPECODE").Value
        Else
            myOutput = 0
            arrPLANITITEMS(myIndex).STOCKID = 0
            arrPLANITITEMS(myIndex).RANGEID = 0
            arrPLANITITEMS(myIndex).CARCID = 0
            arrPLANITITEMS(myIndex).STOCKTYPE = 0
        End If
        rs.Close()
        Return myOutput
    End Function
    Private Sub cboxContactTitle_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxContactTitle.DropDown
        ' Refreshes the contact title choices from the database each time the list is opened.
        PopTitle(cboxContactTitle)
    End Sub
    Private Sub cboxContactTitle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxContactTitle.KeyUp
        s3GBCode.AutoComplete(cboxContactTitle, e)
    End Sub
    Private Sub btnFindDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDel.Click
    End Sub
    Private Sub btnCancelDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelDel.Click
        pPostCodesDel.Visible = False
        btnUseDel.Enabled = False
    End Sub
    Private Sub btnUseDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseDel.Click
        ' Copies the delivery address from the list view using the same column order as the main
        ' address: street, locality, town, county, then postcode from column 0.
        txtSite.Text = lviewAddressDel.SelectedItems(0).SubItems(1).Text
        txtLocalityDel.Text = lviewAddressDel.SelectedItems(0).SubItems(2).Text
        txtTownDel.Text = lviewAddressDel.SelectedItems(0).SubItems(3).Text
        txtCountyDel.Text = lviewAddressDel.SelectedItems(0).SubItems(4).Text
        txtPostCodeDel.Text = lviewAddressDel.SelectedItems(0).SubItems(0).Text
        pPostCodesDel.Visible = False
        btnUseDel.Enabled = False
    End Sub
    Private Sub lviewAddressDel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewAddressDel.SelectedIndexChanged
        ' btnUseDel is enabled only while a delivery row is selected, matching the unchecked
        ' SelectedItems(0) read in its click handler.
        If lviewAddressDel.SelectedItems.Count > 0 Then
            btnUseDel.Enabled = True
        Else
            btnUseDel.Enabled = False
        End If
    End Sub
    Private Sub lviewAddressDel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewAddressDel.DoubleClick
        If lviewAddressDel.SelectedItems.Count > 0 Then
            btnUseDel.PerformClick()
        End If
    End Sub
    Private Sub txtItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged
        ' Sets CodeTextChanged on every edit of the item code.
        CodeTextChanged = True
    End Sub
    Private Sub txtItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItem.KeyPress
        ' The following if stops the search being carried out for a code if you press
        ' the 'Enter' button in the txtItem textbox.
        ' This Enter Press is very often done when entering the qty and pressing the enter
        ' key.
        If Asc(e.KeyChar).ToString = 13 Then
            ' An empty code skips the search; otherwise Enter runs the same search as clicking
            ' btnCodeSearch.
            If txtItem.Text <> "" Then
                btnCodeSearch.PerformClick()
            End If
        End If
    End Sub
End Class
