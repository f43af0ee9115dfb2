' Records invoiced quantities and amounts against ordered purchase orders. A filtered PO list
' feeds its focused-row event, which loads a text header and an editable line grid. Edits in that
' grid are written at once to agPOLINEINV rows. The owner must call FormStart after creation to
' fill the PO, supplier and reason lists and to hook the reason combo's events. Form-level flags
' link the events: bPopItems mutes line-grid handling while rows are rebound, bPopNote mutes note
' tracking while a note loads, and bNoteChanged drives the unsaved-note prompt shown before the
' list or focused row changes.
Imports ADODB
Imports s3GlobalBase.s3GBCode
Public Class frmPOInv
    ''' <summary>
    ''' Read only in Disposed, where its bPOInv flag is cleared.
    ''' </summary>
    Public mymum As frmBellerophon
    ''' <summary>
    ''' Supplies the ADODB connection (myConnection), the OleDb connection (myOleConnection) and
    ''' UserId, and is passed to every shared data helper.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Starts True so CellValueChanged, gvItems_FocusedRowChanged and rgPay ignore events until the
    ''' first PopPOItems has bound rows. PopPOItems sets it True again for the length of each
    ''' rebind.
    ''' </summary>
    Dim bPopItems As Boolean = True
    ''' <summary>
    ''' The column order here must match the value string built in CellValueChanged's insert: new
    ''' seed, PO no, line ID, qty, amount, add user, add time, mod user, mod time, reason key, pay
    ''' flag.
    ''' </summary>
    Dim myFields As String = ""
    ''' <summary>
    ''' True only while the PO list is the result of a PO-number search that found rows, so bulk
    ''' actions reload the list the same way it was built.
    ''' </summary>
    Dim bPOSearch As Boolean = False
    ''' <summary>
    ''' One editor shared by every PopPOItems rebind as the Inv Diff Reason column editor; its items
    ''' are added once by PopDiffReasons.
    ''' </summary>
    Dim myGridCBox As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    ''' <summary>
    ''' myVal is the amount written to fINVAMOUNT by both the insert and the update. It holds
    ''' whatever the latest edit branch stored: the quantity branch computes it, while the amount
    ''' and reason branches read it from the cell.
    ''' </summary>
    Dim myVal, myInvQty, myInvDiff, myOSQty, myOSVal As Double
    Dim bNoteChanged As Boolean = False
    ''' <summary>
    ''' Raised by ShowItemNote while it loads note text, so MemoEdit1_EditValueChanged does not
    ''' treat the load as a user edit.
    ''' </summary>
    Dim bPopNote As Boolean = False

    ''' <summary>
    ''' Mouse-hover handler added to every control. sender.text is late-bound, so a control with no
    ''' Text property throws and falls back to the caption "Help", as does empty text.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim help As String

        Try
            help = CStr(sender.text)
        Catch ex As Exception
            help = "Help"
        End Try
        If help = "" Then help = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, help, sender)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, recursing into each child that has children of its own
    ''' before adding DoHelp to the child itself, so every control at any depth gets the handler.
    ''' Each call adds another handler, so it runs only once, from Load.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        Dim ctl As Windows.Forms.Control

        For Each ctl In ParentCont.Controls
            If ctl.Controls.Count > 0 Then ItterateControls(ctl)
            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As System.Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub


    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure in clearing the parent flag does not skip
    ''' DelUserScreen, which is keyed by this form's Tag.
    ''' </summary>
    Private Sub frmPOInv_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bPOInv = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears both radio groups to -1 so that neither a pay action nor an invoiced-state filter
    ''' applies. Their change handlers ignore -1, and rgPay's is also muted because bPopItems is
    ''' still True.
    ''' </summary>
    Sub FormStart()

        rgPay.SelectedIndex = -1
        rgTypeOpts.SelectedIndex = -1
        myFields = "SYSPOLINEINV,iPONO,iPOLINEID,fINVQTY,fINVAMOUNT,iUSERIDADD,dDATETIMEADD,iUSERIDMOD,dDATETIMEMOD,SYSPOLINEINVDIFFREASONS,bPAY"
        ' To first: an empty editor's DateTime is DateTime.MinValue, so From set first is "after"
        ' an empty To, and dtpFrom_EditValueChanged takes 7 days off MinValue, which throws.
        dtpTo.DateTime = Now
        dtpFrom.DateTime = Now.AddDays(-7)
        ' The first load filters on the creation date pDATE over the last seven days, matching
        ' RefreshPOList's date option 0.
        PopPOList("AND pDATE>='" & Format(dtpFrom.DateTime, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.DateTime, "MM/dd/yyyy") & "'", "")
        PopSuppliers()
        PopDiffReasons()
        ' The handlers are added here rather than in Load, so each call to FormStart adds another
        ' set.
        AddHandler myGridCBox.KeyDown, AddressOf myGridCBox_KeyDown
        AddHandler myGridCBox.KeyPress, AddressOf myGridCBox_KeyPress
        AddHandler myGridCBox.Popup, AddressOf myGridCBox_Popup
    End Sub

    Sub myGridCBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    ''' <summary>
    ''' When the focused line has no invoice difference, the keystroke is swallowed and the reason
    ''' column is locked. The lock is lifted by the next non-Pay CellValueChanged or by
    ''' gvItems_FocusedRowChanged.
    ''' </summary>
    Sub myGridCBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If gvItems.GetRowCellValue(gvItems.FocusedRowHandle, "Inv Diff") = 0 Then
            e.Handled = True
            gvItems.Columns.Item("Inv Diff Reason").OptionsColumn.AllowEdit = False
        End If
    End Sub

    ''' <summary>
    ''' Same lock as the key handler, but the popup itself is not cancelled; only further edits of
    ''' the column are blocked.
    ''' </summary>
    Sub myGridCBox_Popup(ByVal sender As Object, ByVal e As System.EventArgs)
        If gvItems.GetRowCellValue(gvItems.FocusedRowHandle, "Inv Diff") = 0 Then
            gvItems.Columns.Item("Inv Diff Reason").OptionsColumn.AllowEdit = False
        End If
    End Sub

    ''' <summary>
    ''' Appends without clearing, so it is called once. Because the query orders by vREASON,
    ''' GetDefReason's fallback to item 0 picks the alphabetically first reason.
    ''' </summary>
    Private Sub PopDiffReasons()
        Dim sql As String = ""
        Dim mRs As Recordset = New Recordset
        Try
            sql = "SELECT vREASON FROM agPOLINEINVDIFFREASONS ORDER BY vREASON"
            mRs.Open(sql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' The keyset cursor makes RecordCount usable; the guard skips MoveFirst on an empty
            ' table.
            If mRs.RecordCount > 0 Then
                mRs.MoveFirst()
                Do While mRs.EOF = False
                    myGridCBox.Items.Add(mRs.Fields("vREASON").Value)
                    mRs.MoveNext()
                Loop
            End If
            mRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the invoice difference reasons.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' myFilter is a raw SQL fragment that starts with AND and is appended after the pORDERED='Y'
    ''' test. A non-empty myPONo discards both the date filter and the supplier filter. Any unsaved
    ''' item note is offered for saving first, because the rebind below replaces the item rows.
    ''' </summary>
    Private Sub PopPOList(ByVal myFilter As String, ByVal myPONo As String)
        Dim da As OleDb.OleDbDataAdapter
        Dim mytable As DataTable
        Dim sql As String
        If bNoteChanged = True Then
            If cMsgBox("Yes", "No", "You have changed the item note for this item but haven't saved the change. Would you like to save the change?", "Item Note Changed", False, False) = 1 Then
                btnSaveItemNote.PerformClick()
            Else
                btnSaveItemNote.Enabled = False
                bNoteChanged = False
            End If
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            ' The handle is positional, so after the requery focus lands on whichever PO now sits
            ' at that position.
            Dim mySpot As Integer = gvPOs.FocusedRowHandle
            ' Binding both grids to an empty table drops the old rows and columns. The items grid
            ' stays empty until a PO focus change repopulates it.
            mytable = New DataTable("Clear")
            gcPOs.DataSource = mytable
            gcItems.DataSource = mytable
            Dim strViewSQL As String = ""
            Dim strCompany As String = ""
            Dim strPONo As String = ""
            Dim strInvType As String = ""
            If Trim(cboxSupplier.Text) <> "" Then
                ' Exact match on the supplier name typed or picked in the combo.
                strCompany = " AND sCOMPANYNAME='" & CheckString(cboxSupplier.Text) & "'"
            End If
            If myPONo <> "" Then
                myFilter = ""
                strCompany = ""
                Dim poNum As Long
                ' TryParse leaves poNum at 0 when it fails, so text such as "12a" searches for PO
                ' 0 and finds nothing. txtFindPO_KeyPress normally keeps such characters out.
                Long.TryParse(myPONo, poNum)
                strPONo = " AND pPONO=" & poNum.ToString
            End If
            ' Each option tests the PO's outstanding sum, pQTY minus invoiced qty over its lines.
            ' Index 0 keeps fully invoiced POs (sum 0). Index 1 keeps partly invoiced POs (below
            ' the ordered total and not 0). Index 2 keeps POs with nothing invoiced (equal to the
            ' total). Example: lines of 5 and 3 with 5 invoiced give 3 against 8, which is
            ' partial.
            If rgTypeOpts.SelectedIndex >= 0 Then
                If rgTypeOpts.SelectedIndex = 0 Then
                    ' The WHERE on s3POLINE.pPONO drops invoice rows that match no line. ISNULL
                    ' counts an uninvoiced line as 0 invoiced, so its whole pQTY is outstanding.
                    strInvType = " AND (SELECT SUM(s3POLINE.pQTY - ISNULL(agPOLINEINV.fINVQTY, 0)) AS tot "
                    strInvType &= "FROM agPOLINEINV FULL OUTER JOIN "
                    strInvType &= "s3POLINE ON agPOLINEINV.iPOLINEID = s3POLINE.SYSID "
                    strInvType &= "WHERE (s3POLINE.pPONO = s3POMAIN.pPONO))=0"
                End If
                If rgTypeOpts.SelectedIndex = 1 Then
                    strInvType = " AND (SELECT SUM(s3POLINE.pQTY - ISNULL(agPOLINEINV.fINVQTY, 0)) AS tot "
                    strInvType &= "FROM agPOLINEINV FULL OUTER JOIN "
                    strInvType &= "s3POLINE ON agPOLINEINV.iPOLINEID = s3POLINE.SYSID "
                    strInvType &= "WHERE (s3POLINE.pPONO = s3POMAIN.pPONO)) < "
                    strInvType &= "(SELECT SUM(s3POLINE.pQTY) AS tot FROM s3POLINE WHERE (s3POLINE.pPONO = s3POMAIN.pPONO)) AND "
                    strInvType &= "(SELECT SUM(s3POLINE.pQTY - ISNULL(agPOLINEINV.fINVQTY, 0)) AS tot "
                    strInvType &= "FROM agPOLINEINV FULL OUTER JOIN "
                    strInvType &= "s3POLINE ON agPOLINEINV.iPOLINEID = s3POLINE.SYSID "
                    strInvType &= "WHERE (s3POLINE.pPONO = s3POMAIN.pPONO))<>0"
                End If
                If rgTypeOpts.SelectedIndex = 2 Then
                    strInvType = " AND (SELECT SUM(s3POLINE.pQTY - ISNULL(agPOLINEINV.fINVQTY, 0)) AS tot "
                    strInvType &= "FROM agPOLINEINV FULL OUTER JOIN "
                    strInvType &= "s3POLINE ON agPOLINEINV.iPOLINEID = s3POLINE.SYSID "
                    strInvType &= "WHERE (s3POLINE.pPONO = s3POMAIN.pPONO)) = "
                    strInvType &= "(SELECT SUM(s3POLINE.pQTY) AS tot FROM s3POLINE WHERE (s3POLINE.pPONO = s3POMAIN.pPONO)) "
                End If
            End If
            ' UnInvQty and TotQty feed gvPOs_RowCellStyle's colouring. TotQty is hidden after
            ' binding, and CheckPOInvQty recomputes UnInvQty after an edit.
            strViewSQL = "SELECT (SELECT SUM(s3POLINE.pQTY - ISNULL(agPOLINEINV.fINVQTY, 0)) AS tot "
            strViewSQL &= "FROM agPOLINEINV FULL OUTER JOIN "
            strViewSQL &= "s3POLINE ON agPOLINEINV.iPOLINEID = s3POLINE.SYSID "
            strViewSQL &= "WHERE (s3POLINE.pPONO = s3POMAIN.pPONO)) AS UnInvQty, "
            strViewSQL &= "(SELECT SUM(s3POLINE.pQTY) AS tot FROM s3POLINE WHERE (s3POLINE.pPONO = s3POMAIN.pPONO)) AS TotQty, "
            strViewSQL &= "s3POMAIN.pPONO AS [PO No], s3POMAIN.pDATE AS Created, s3POMAIN.pORDEREDDATETIME AS Ordered, s3SUPPLIERS.sCOMPANYNAME AS Supplier "
            strViewSQL &= "FROM s3POMAIN LEFT OUTER JOIN "
            strViewSQL &= "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID "
            ' Only POs marked as ordered are listed, newest PO number first.
            sql = strViewSQL & "WHERE (s3POMAIN.pORDERED = 'Y') " & myFilter & strCompany & strPONo & strInvType
            sql = sql & " ORDER BY [PO No] DESC"

            da = New OleDb.OleDbDataAdapter(sql, myDad.myOleConnection)
            mytable = New DataTable("POs")
            da.Fill(mytable)
            gcPOs.DataSource = mytable
            gvPOs.Columns.Item("TotQty").Visible = False
            gvPOs.Columns.Item("UnInvQty").Width = 35
            lblFound.Text = " " & gvPOs.RowCount.ToString & " Found"
            ' A search that finds nothing leaves bPOSearch False, so the bulk buttons reload by
            ' date filter instead.
            If myPONo <> "" Then
                If gvPOs.RowCount <> 0 Then
                    bPOSearch = True
                Else
                    bPOSearch = False
                End If
            Else
                bPOSearch = False
            End If
            ' Ignored when the saved handle no longer fits, for example when the new list is
            ' shorter.
            Try
                gvPOs.FocusedRowHandle = mySpot
            Catch ex As Exception
            End Try
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the PO list.", "Error", False, False)
        End Try
        ' Placed outside the Try so the cursor is restored even after an error.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Has no Try, so a query failure propagates to FormStart's caller. The list is cleared before
    ''' refilling, so repeated calls do not duplicate names.
    ''' </summary>
    Private Sub PopSuppliers()
        Dim mRs As Recordset = New Recordset
        Dim sql As String = ""
        sql = "SELECT sCOMPANYNAME FROM s3SUPPLIERS ORDER BY sCOMPANYNAME"
        mRs.Open(sql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        cboxSupplier.Properties.Items.Clear()
        If mRs.RecordCount > 0 Then
            mRs.MoveFirst()
            Do While mRs.EOF = False
                cboxSupplier.Properties.Items.Add(mRs.Fields("sCOMPANYNAME").Value)
                mRs.MoveNext()
            Loop
        End If
        mRs.Close()
    End Sub

    ''' <summary>
    ''' Setting the filter to -1 raises its SelectedIndexChanged, but that handler ignores -1, so
    ''' only the explicit RefreshPOList below requeries.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        rgTypeOpts.SelectedIndex = -1
        RefreshPOList()
    End Sub

    ''' <summary>
    ''' Option 0 filters the creation date, inclusive at both ends. Any other option filters
    ''' pORDEREDDATETIME with an exclusive upper bound at the start of the day after To, so an order
    ''' placed in the evening of the To day still passes, where &lt;= To would stop at that day's
    ''' midnight.
    ''' </summary>
    Private Sub RefreshPOList()
        If rgDateOpts.SelectedIndex = 0 Then
            PopPOList("AND pDATE>='" & Format(dtpFrom.DateTime, "MM/dd/yyyy") & "' AND pDATE<='" & Format(dtpTo.DateTime, "MM/dd/yyyy") & "'", "")
        Else
            PopPOList("AND pORDEREDDATETIME>='" & Format(dtpFrom.DateTime, "MM/dd/yyyy") & "' AND pORDEREDDATETIME<'" & Format(dtpTo.DateTime.AddDays(1), "MM/dd/yyyy") & "'", "")
        End If
    End Sub

    Private Sub rgDateOpts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgDateOpts.SelectedIndexChanged
        RefreshPOList()
    End Sub

    ''' <summary>
    ''' Blank search text is ignored, leaving the current list as it is.
    ''' </summary>
    Private Sub txtFindPO_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFindPO.ButtonClick
        If Trim(txtFindPO.Text) <> "" Then
            PopPOList("", txtFindPO.Text)
        End If
    End Sub

    Private Sub txtFindPO_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindPO.EditValueChanged
    End Sub

    Private Sub txtFindPO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindPO.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtFindPO.Text) <> "" Then
                PopPOList("", txtFindPO.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A key is discarded whenever AllowNumber returns True for it.
    ''' </summary>
    Private Sub txtFindPO_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindPO.KeyPress
        If AllowNumber(e.KeyChar) = True Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A From date later than To is moved back to one week before To rather than clamped. Example:
    ''' To on day 10 and From set to day 12 gives day 3. The reassignment raises this event again,
    ''' which then passes the test.
    ''' </summary>
    Private Sub dtpFrom_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.EditValueChanged
        If dtpFrom.DateTime > dtpTo.DateTime Then
            dtpFrom.DateTime = dtpTo.DateTime.AddDays(-7)
        End If
    End Sub

    ''' <summary>
    ''' Changing a date does not requery on its own; Enter in either date box does.
    ''' </summary>
    Private Sub dtpFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            RefreshPOList()
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the From rule: a To earlier than From becomes one week after From.
    ''' </summary>
    Private Sub dtpTo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.EditValueChanged
        If dtpTo.DateTime < dtpFrom.DateTime Then
            dtpTo.DateTime = dtpFrom.DateTime.AddDays(7)
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            RefreshPOList()
        End If
    End Sub

    ''' <summary>
    ''' Negative handles (no data row) are skipped. The unsaved-note prompt comes first because the
    ''' note belongs to an item of the PO being left. The header and then the lines are loaded, and
    ''' the pay radio is reset; its handler ignores -1.
    ''' </summary>
    Private Sub gvPOs_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvPOs.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            If bNoteChanged = True Then
                If cMsgBox("Yes", "No", "You have changed the item note for this item but haven't saved the change. Would you like to save the change?", "Item Note Changed", False, False) = 1 Then
                    btnSaveItemNote.PerformClick()
                Else
                    btnSaveItemNote.Enabled = False
                    bNoteChanged = False
                End If
            End If
            PopPOMain(gvPOs.GetRowCellValue(e.FocusedRowHandle, "PO No").ToString)
            PopPOItems(gvPOs.GetRowCellValue(e.FocusedRowHandle, "PO No").ToString)
            rgPay.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Drops the first two characters of the supplier reference and parses the rest as an order ID,
    ''' then looks up a level-2 code and its description. Example: "AB12" gives "12", and a found
    ''' description yields " (12 desc)". An empty or non-numeric remainder, a zero code or an empty
    ''' description returns "".
    ''' </summary>
    Private Function GetPOOrderType(ByVal mySuppRef As String) As String
        Dim rtnVal As String = ""
        Dim myLevel1Code As String = ""
        Dim myLevel2Code As Long = 0
        Dim myDescString As String = ""
        Try
            myLevel1Code = Mid(mySuppRef, 3, Len(mySuppRef))
            Dim ordId As Long
            If Long.TryParse(myLevel1Code, ordId) Then
                myLevel2Code = GetID("sLEVEL2", "s3ORDERTYPE", "sORDID=" & ordId.ToString, myDad)
            End If
        Catch ex As Exception
        End Try

        ' myLevel2Code changes from 0 only through GetID, so 0 means no lookup was made or none
        ' matched.
        If myLevel2Code <> 0 Then
            myDescString = GetText("lDESC", "s3ORDERTYPELEVEL2", "SYSID=" & myLevel2Code.ToString, myDad)
            If myDescString <> "" Then
                rtnVal = " (" & myLevel1Code & " " & myDescString & ")"
            End If
        End If
        Return rtnVal
    End Function

    ''' <summary>
    ''' Builds a five-line text summary of one PO. s3STAFF is joined three times by alias: s3STAFF
    ''' through pPOORDEREDBY gives ORDEREDBY, s3STAFF_1 through pAUTHBY gives AUTHBY, and s3STAFF_2
    ''' through pORDEREDBY gives CREATEDBY. Dates are shown as dd/MM/yyyy, while the list queries
    ''' filter in MM/dd/yyyy.
    ''' </summary>
    Private Sub PopPOMain(ByVal myPONum As String)
        Dim mRs As Recordset = New Recordset
        Dim sql As String = ""

        Try
            sql = "SELECT s3POMAIN.pPONO, s3POMAIN.pDATE, s3POMAIN.pTIME, s3SUPPLIERS.sCOMPANYNAME, s3STAFF_2.FORENAME + ' ' + s3STAFF_2.SURNAME AS CREATEDBY, "
            sql &= "s3POMAIN.pVALUEEXVAT, s3POMAIN.pVAT, s3POMAIN.pTOTAL, s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS AUTHBY, s3POMAIN.pAUTHDATE, "
            sql &= "s3POMAIN.pAUTHTIME, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS ORDEREDBY, s3POMAIN.pORDEREDDATETIME, s3POMAIN.pSTATUS, ISNULL(s3POMAIN.pSUPPREF,'') AS SUPPREF "
            sql &= "FROM s3POMAIN LEFT OUTER JOIN "
            sql &= "s3STAFF ON s3POMAIN.pPOORDEREDBY = s3STAFF.USERid LEFT OUTER JOIN "
            sql &= "s3STAFF AS s3STAFF_1 ON s3POMAIN.pAUTHBY = s3STAFF_1.USERid LEFT OUTER JOIN "
            sql &= "s3STAFF AS s3STAFF_2 ON s3POMAIN.pORDEREDBY = s3STAFF_2.USERid LEFT OUTER JOIN "
            sql &= "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID "

            ' myPONum comes from the PO grid's "PO No" cell and is inserted as a bare number.
            sql &= "WHERE pPONO=" & myPONum
            mRs.Open(sql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            mePOMain.Text = ""
            If mRs.RecordCount > 0 Then
                ' Any exception while reading these fields goes to the catch below, and the memo
                ' keeps whatever lines were already added.
                mePOMain.Text = mePOMain.Text + "PO No: " + mRs.Fields("pPONO").Value.ToString + " for Supplier: " + mRs.Fields("sCOMPANYNAME").Value + GetPOOrderType(mRs.Fields("SUPPREF").Value) + vbNewLine
                mePOMain.Text = mePOMain.Text + "Created On: " + Format(mRs.Fields("pDATE").Value, "dd/MM/yyyy") + " " + Format(mRs.Fields("pTIME").Value, "HH:mm") + " By: " + mRs.Fields("CREATEDBY").Value + vbNewLine
                mePOMain.Text = mePOMain.Text + "Authorised On: " + Format(mRs.Fields("pAUTHDATE").Value, "dd/MM/yyyy") + " " + Format(mRs.Fields("pAUTHTIME").Value, "HH:mm") + " By: " + mRs.Fields("AUTHBY").Value + vbNewLine
                mePOMain.Text = mePOMain.Text + "Ordered On: " + Format(mRs.Fields("pORDEREDDATETIME").Value, "dd/MM/yyyy HH:mm") + " By: " + mRs.Fields("ORDEREDBY").Value + vbNewLine
                mePOMain.Text = mePOMain.Text & "Value Ex VAT: " & mRs.Fields("pVALUEEXVAT").Value.ToString & " VAT: " & mRs.Fields("pVAT").Value.ToString & " Total: " & mRs.Fields("pTOTAL").Value.ToString
            End If
            mRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the PO main details.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Returns one row per PO line. The closing RIGHT OUTER JOIN on s3POLINE keeps lines without an
    ''' invoice row, whose quantities and amounts then read as 0 and whose INVID reads as 0. Inv
    ''' Diff is non-zero only when the invoiced qty equals the order qty. Example: qty 4 with 100 ex
    ''' VAT invoiced as 4 for 104 gives Inv Diff 4.00. Invoiced as 3 for 75, it gives Inv Diff 0, OS
    ''' qty 1 and OS amount 25.00.
    ''' </summary>
    Private Sub PopPOItems(ByVal myPONum As String)
        Dim da As OleDb.OleDbDataAdapter
        Dim mytable As DataTable
        Dim sql As String
        Dim t As Short
        Try

            ' Keeps CellValueChanged from writing to the database while rows are being replaced.
            bPopItems = True
            mytable = New DataTable("Clear")
            gcItems.DataSource = mytable
            sql = ""
            sql = "SELECT s3POLINE.SYSID AS ID,ISNULL(agPOLINEINV.bPAY,'False') AS Pay, pCODE AS Code, pDESC AS Description, pVALUE/pQTY AS [Item Amount], pQTY AS [Order Qty], pTOTAL-pVAT AS [Order Total], "
            sql &= "ISNULL(agPOLINEINV.fINVQTY, 0) AS [Inv Qty], ISNULL(agPOLINEINV.fINVAMOUNT, 0) AS [Inv Amount], "
            ' CellValueChanged recomputes these same formulas in the grid after an edit, so the
            ' two must stay in step.
            sql &= "CASE WHEN s3POLINE.pQTY = ISNULL(agPOLINEINV.fINVQTY, 0) THEN CAST(ISNULL(agPOLINEINV.fINVAMOUNT, 0)-(s3POLINE.pTOTAL - s3POLINE.pVAT) AS numeric(10, 2)) ELSE 0 END AS [Inv Diff], "
            sql &= "agPOLINEINVDIFFREASONS.vREASON AS [Inv Diff Reason], pQTY-ISNULL(agPOLINEINV.fINVQTY, 0) AS [OS Order Qty], "
            sql &= "CASE WHEN s3POLINE.pQTY <> ISNULL(agPOLINEINV.fINVQTY, 0) THEN CAST((pTOTAL-pVAT)-ISNULL(agPOLINEINV.fINVAMOUNT, 0) AS numeric(10, 2)) ELSE 0 END AS [OS Order Amount], ISNULL(agPOLINEINV.SYSPOLINEINV, 0) AS INVID, "
            sql &= "s3STAFF_2.FORENAME + ' ' + s3STAFF_2.SURNAME AS UserAdd, agPOLINEINV.dDATETIMEADD AS DateAdd, "
            sql &= "s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS UserMod, agPOLINEINV.dDATETIMEMOD AS DateMod, "
            sql &= "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS UserPay, agPOLINEINV.dPAYDATETIME AS DatePay "
            sql &= "FROM s3STAFF RIGHT OUTER JOIN "
            sql &= "agPOLINEINV ON s3STAFF.USERid = agPOLINEINV.iPAYUSERID LEFT OUTER JOIN "
            sql &= "agPOLINEINVDIFFREASONS ON agPOLINEINV.SYSPOLINEINVDIFFREASONS = agPOLINEINVDIFFREASONS.SYSPOLINEINVDIFFREASONS LEFT OUTER JOIN "
            sql &= "s3STAFF AS s3STAFF_1 ON agPOLINEINV.iUSERIDMOD = s3STAFF_1.USERid LEFT OUTER JOIN "
            sql &= "s3STAFF AS s3STAFF_2 ON agPOLINEINV.iUSERIDADD = s3STAFF_2.USERid RIGHT OUTER JOIN "
            sql &= "s3POLINE ON agPOLINEINV.iPOLINEID = s3POLINE.SYSID "
            sql &= "WHERE pPONO=" & myPONum & " ORDER BY ID"
            da = New OleDb.OleDbDataAdapter(sql, myDad.myOleConnection)
            mytable = New DataTable("Items")
            t = 0
            da.Fill(mytable)
            gcItems.DataSource = mytable
            bPopItems = False
            gvItems.Columns.Item("ID").Visible = False
            gvItems.Columns.Item("INVID").Visible = False
            gvItems.Columns.Item("Pay").Width = 50
            gvItems.Columns.Item("Order Qty").Width = 70
            gvItems.Columns.Item("Code").Width = 80
            gvItems.Columns.Item("Description").Width = 120
            gvItems.Columns.Item("Item Amount").Width = 85
            gvItems.Columns.Item("Inv Qty").Width = 70
            Dim fnt As Font
            fnt = New Drawing.Font(gcItems.Font.Name, gcItems.Font.Size, FontStyle.Bold)
            gvItems.Columns.Item("Inv Qty").AppearanceHeader.Font = fnt
            gvItems.Columns.Item("Inv Amount").AppearanceHeader.Font = fnt
            gvItems.Columns.Item("Inv Diff Reason").AppearanceHeader.Font = fnt
            gvItems.Columns.Item("Pay").AppearanceHeader.Font = fnt
            gvItems.Columns.Item("Inv Amount").Width = 90
            gvItems.Columns.Item("Inv Diff Reason").Width = 110
            ' Attaches the shared reason combo, whose items PopDiffReasons has filled.
            gvItems.Columns.Item("Inv Diff Reason").ColumnEdit = myGridCBox
            gvItems.Columns.Item("OS Order Qty").Width = 90
            gvItems.Columns.Item("OS Order Amount").Width = 105
            gvItems.Columns.Item("DateAdd").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            gvItems.Columns.Item("DateAdd").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
            gvItems.Columns.Item("DateMod").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            gvItems.Columns.Item("DateMod").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
            gvItems.Columns.Item("DatePay").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            gvItems.Columns.Item("DatePay").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"
            gvItems.Columns.Item("DateAdd").Width = 100
            gvItems.Columns.Item("DateMod").Width = 100
            gvItems.Columns.Item("DatePay").Width = 100
            Try
                ' These six columns follow the checkbox, the same set that
                ' chkboxShowUser_CheckedChanged toggles.
                gvItems.Columns.Item("UserMod").Visible = chkboxShowUser.Checked
                gvItems.Columns.Item("UserAdd").Visible = chkboxShowUser.Checked
                gvItems.Columns.Item("DateMod").Visible = chkboxShowUser.Checked
                gvItems.Columns.Item("DateAdd").Visible = chkboxShowUser.Checked
                gvItems.Columns.Item("UserPay").Visible = chkboxShowUser.Checked
                gvItems.Columns.Item("DatePay").Visible = chkboxShowUser.Checked
            Catch ex As Exception
            End Try
            ' Only the Inv Qty, Inv Amount, Inv Diff Reason and Pay columns stay editable. They
            ' are matched by column Name, and the same names are tested in CellValueChanged and
            ' CellValueChanging.
            For t = 0 To gvItems.Columns.Count - 1
                Dim bkk As String = gvItems.Columns.Item(t).Name
                If gvItems.Columns.Item(t).Name = "colInvQty" Or _
                    gvItems.Columns.Item(t).Name = "colInvAmount" Or _
                    gvItems.Columns.Item(t).Name = "colInvDiffReason" Or _
                    gvItems.Columns.Item(t).Name = "colPay" Then
                    gvItems.Columns.Item(t).OptionsColumn.AllowEdit = True
                Else
                    gvItems.Columns.Item(t).OptionsColumn.AllowEdit = False
                End If
            Next
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the PO items.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Picking a supplier does not requery; Enter does.
    ''' </summary>
    Private Sub cboxSupplier_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSupplier.KeyDown
        If e.KeyCode = Keys.Enter Then
            RefreshPOList()
        End If
    End Sub

    Private Sub cboxSupplier_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSupplier.Popup
    End Sub

    Private Sub cboxSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSupplier.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' btnSaveItemNote_Click saves to the focused row's INVID, so the prompt must run here, before
    ''' focus leaves the row that owns the note.
    ''' </summary>
    Private Sub gvItems_BeforeLeaveRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles gvItems.BeforeLeaveRow
        If bNoteChanged = True Then
            If cMsgBox("Yes", "No", "You have changed the item note for this item but haven't saved the change. Would you like to save the change?", "Item Note Changed", False, False) = 1 Then
                btnSaveItemNote.PerformClick()
            Else
                btnSaveItemNote.Enabled = False
                bNoteChanged = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Persists every non-Pay edit. Dependent cells are updated through SetRowCellValue, which
    ''' raises this event again for those columns. A quantity edit therefore sets Inv Amount, whose
    ''' branch sets Inv Diff, whose branch sets the reason. Each nested call ends in the
    ''' insert-or-update step, so one edit can write the row several times.
    ''' </summary>
    Private Sub gvItems_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvItems.CellValueChanged

        If bPopItems = False Then
            Dim myNewID As String
            Dim myNewLineID As String
            ' Pay edits are saved in CellValueChanging instead.
            If e.Column.Name <> "colPay" Then
                ' Lifts the lock that the combo's KeyPress and Popup handlers may have set.
                gvItems.Columns.Item("Inv Diff Reason").OptionsColumn.AllowEdit = True
                If e.Column.Name = "colInvQty" Then
                    ' myInvQty is form-level and is only set here. The insert test below reads the
                    ' Inv Qty of the edited line itself.
                    myInvQty = e.Value
                    ' A negative quantity is replaced by 1 (for example, -2 becomes 1). The nested
                    ' event this raises saves 1, and the code below reads the cell, which now
                    ' holds 1.
                    If e.Value < 0 Then
                        gvItems.SetRowCellValue(e.RowHandle, "Inv Qty", 1)
                    End If
                    ' Pro-rata amount from the ex-VAT order total, rounded to two places through
                    ' Format. Example: total 100, order qty 4, invoiced 3 gives 100 / 4 * 3 =
                    ' 75.00.
                    myVal = CDbl(gvItems.GetRowCellValue(e.RowHandle, "Order Total") / gvItems.GetRowCellValue(e.RowHandle, "Order Qty") * gvItems.GetRowCellValue(e.RowHandle, "Inv Qty"))
                    myVal = Format(myVal, "0.00")
                    gvItems.SetRowCellValue(e.RowHandle, "Inv Amount", myVal)
                    ' Outstanding qty: order qty 4 minus invoiced 3 gives 1.
                    myOSQty = CDbl(gvItems.GetRowCellValue(e.RowHandle, "Order Qty") - gvItems.GetRowCellValue(e.RowHandle, "Inv Qty"))
                    gvItems.SetRowCellValue(e.RowHandle, "OS Order Qty", myOSQty)
                    Try
                        ' Recomputes the PO's outstanding sum from the database, not the grid, so
                        ' the PO row's colour follows what has been stored.
                        gvPOs.SetRowCellValue(gvPOs.FocusedRowHandle, "UnInvQty", CheckPOInvQty(gvPOs.GetRowCellValue(gvPOs.FocusedRowHandle, "PO No")))
                    Catch ex As Exception
                    End Try
                    ' A zero quantity removes the line's invoice row and clears the difference.
                    ' Because the line's Inv Qty is now 0, the insert branch below is skipped and the line
                    ' stays without a row.
                    If Val(e.Value) = 0 Then
                        DeleteData("agPOLINEINV", "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                        gvItems.SetRowCellValue(e.RowHandle, "Inv Diff", Format(0, "0.00"))
                        gvItems.SetRowCellValue(e.RowHandle, "Inv Diff Reason", "")
                    End If
                End If

                ' Inv Diff is set only once the invoiced qty reaches or passes the order qty. The
                ' outstanding amount is the unbilled part of the total, or 0 when the quantities
                ' match. Example: total 100 and 4 of 4 at 104 gives a diff of 4.00. Three of 4 at
                ' 75 gives an OS amount of 25.00.
                If e.Column.Name = "colInvAmount" Then
                    ' Taking the typed amount into myVal makes the insert or update below store
                    ' it.
                    myVal = gvItems.GetRowCellValue(e.RowHandle, "Inv Amount")
                    myInvDiff = CDbl(gvItems.GetRowCellValue(e.RowHandle, "Inv Amount") - gvItems.GetRowCellValue(e.RowHandle, "Order Total"))
                    If gvItems.GetRowCellValue(e.RowHandle, "Order Qty") <= gvItems.GetRowCellValue(e.RowHandle, "Inv Qty") Then
                        gvItems.SetRowCellValue(e.RowHandle, "Inv Diff", Format(myInvDiff, "0.00"))
                    End If
                    If gvItems.GetRowCellValue(e.RowHandle, "Order Qty") <> gvItems.GetRowCellValue(e.RowHandle, "Inv Qty") Then
                        myOSVal = CDbl(gvItems.GetRowCellValue(e.RowHandle, "Order Total") - (gvItems.GetRowCellValue(e.RowHandle, "Inv Amount")))
                        gvItems.SetRowCellValue(e.RowHandle, "OS Order Amount", Format(myOSVal, "0.00"))
                    Else
                        myOSVal = 0
                        gvItems.SetRowCellValue(e.RowHandle, "OS Order Amount", Format(myOSVal, "0.00"))
                    End If
                End If

                ' A blank reason, or text not among the combo items, is replaced by the default
                ' reason whenever the line has a difference. The nested event then sees the
                ' default, which passes both checks.
                If e.Column.Name = "colInvDiffReason" Then
                    myVal = gvItems.GetRowCellValue(e.RowHandle, "Inv Amount")
                    If Trim(e.Value) = "" Then
                        If gvItems.GetRowCellValue(e.RowHandle, "Inv Diff") <> 0 Then
                            Dim myReason As String = ""
                            myReason = GetDefReason()
                            gvItems.SetRowCellValue(e.RowHandle, "Inv Diff Reason", myReason)
                        End If
                    End If
                    If gvItems.GetRowCellValue(e.RowHandle, "Inv Diff") <> 0 Then
                        If myGridCBox.Items.Contains(e.Value) = False Then
                            Dim myReason As String = ""
                            myReason = GetDefReason()
                            gvItems.SetRowCellValue(e.RowHandle, "Inv Diff Reason", myReason)
                        End If
                    End If
                End If

                ' Reached through the amount branch's SetRowCellValue on Inv Diff. A non-zero
                ' difference picks the default reason, and a zero one clears it.
                If e.Column.Name = "colInvDiff" Then
                    If gvItems.GetRowCellValue(e.RowHandle, "Inv Diff") <> 0 Then
                        Dim myReason As String = ""
                        myReason = GetDefReason()
                        gvItems.SetRowCellValue(e.RowHandle, "Inv Diff Reason", myReason)
                    Else
                        gvItems.SetRowCellValue(e.RowHandle, "Inv Diff Reason", "")
                    End If
                End If
                ' Insert or update is decided by whether the database holds an agPOLINEINV row for
                ' this line ID, not by the INVID cell. Nothing is inserted for a zero quantity, so
                ' a line cleared to 0 stays without a row.
                If CheckItemAdded(gvItems.GetRowCellValue(e.RowHandle, "ID")) = False Then
                    If Val(gvItems.GetRowCellValue(e.RowHandle, "Inv Qty")) <> 0 Then
                        Dim sql As String = ""
                        Dim myNewSeed As Long
                        myNewSeed = GetNewSeed(myDad)
                        myNewID = myNewSeed.ToString
                        ' Turns the reason text into its key for the SYSPOLINEINVDIFFREASONS
                        ' column.
                        myNewLineID = GetID("SYSPOLINEINVDIFFREASONS", "agPOLINEINVDIFFREASONS", "vREASON='" & CheckString(FixNull(gvItems.GetRowCellValue(e.RowHandle, "Inv Diff Reason"))) & "'", myDad).ToString
                        ' Values are built in myFields order. Timestamps use MM/dd/yyyy HH:mm, and
                        ' a new row starts unpaid.
                        sql = myNewID & "," & gvPOs.GetRowCellValue(gvPOs.FocusedRowHandle, "PO No").ToString & ","
                        sql = sql & gvItems.GetRowCellValue(e.RowHandle, "ID").ToString & "," & gvItems.GetRowCellValue(e.RowHandle, "Inv Qty").ToString & ","
                        sql = sql & myVal.ToString & "," & myDad.UserId.ToString & ",'"
                        sql = sql & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myDad.UserId.ToString & ",'"
                        sql = sql & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myNewLineID & ",'False'"
                        Try
                            InsertData("agPOLINEINV", myFields, sql, myDad)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error adding the values.", "Error", False, False)
                        End Try
                        ' Storing the new seed in INVID lets later updates, notes and pay changes
                        ' on this line target the new row.
                        gvItems.SetRowCellValue(e.RowHandle, "INVID", myNewID)
                    End If
                Else
                    'Modify
                    Try
                        ' Each column is written by its own UpdateData call keyed on the row's
                        ' INVID.
                        myNewLineID = GetID("SYSPOLINEINVDIFFREASONS", "agPOLINEINVDIFFREASONS", "vREASON='" & CheckString(FixNull(gvItems.GetRowCellValue(e.RowHandle, "Inv Diff Reason"))) & "'", myDad).ToString
                        UpdateData("agPOLINEINV", "fINVQTY", gvItems.GetRowCellValue(e.RowHandle, "Inv Qty").ToString, "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                        UpdateData("agPOLINEINV", "fINVAMOUNT", myVal.ToString, "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                        UpdateData("agPOLINEINV", "SYSPOLINEINVDIFFREASONS", myNewLineID, "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                        UpdateData("agPOLINEINV", "iUSERIDMOD", myDad.UserId.ToString, "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                        UpdateData("agPOLINEINV", "dDATETIMEMOD", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the values.", "Error", False, False)
                    End Try
                End If
                ' With a single line, focus never moves to another row, so
                ' gvItems_FocusedRowChanged cannot refresh the note panel. It is refreshed here so
                ' the panel appears once the quantity becomes non-zero.
                If gvItems.RowCount = 1 Then
                    ShowItemNote(e.RowHandle)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Prefers the reason row flagged bDEFAULT, otherwise the combo's first item. With an empty
    ''' combo, Items.Item(0) throws and "" is returned.
    ''' </summary>
    Private Function GetDefReason() As String
        Dim rtnVal As String = ""
        Try
            rtnVal = GetText("vREASON", "agPOLINEINVDIFFREASONS", "bDEFAULT='True'", myDad)
            If rtnVal = "" Then
                rtnVal = myGridCBox.Items.Item(0)
            End If
        Catch ex As Exception
        End Try
        Return rtnVal
    End Function

    ''' <summary>
    ''' A non-zero first SYSPOLINEINV for the line counts as added. No row, a zero result or any
    ''' exception counts as not added.
    ''' </summary>
    Private Function CheckItemAdded(ByVal myItemID As String) As Boolean
        Dim rtnVal As Boolean = False
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim sql As String = ""
        sql = "SELECT SYSPOLINEINV FROM agPOLINEINV WHERE iPOLINEID=" & myItemID
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = sql
        Try
            If FixNullInt(cmd.ExecuteScalar) <> 0 Then
                rtnVal = True
            End If
        Catch ex As Exception
        End Try
        Return rtnVal
    End Function

    Private Sub gvItems_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvItems.CellValueChanging
        If e.Column.Name = "colPay" Then
            If gvItems.GetRowCellValue(e.RowHandle, "Inv Qty") = 0 Then
                gvItems.Columns.Item("Pay").OptionsColumn.AllowEdit = False
                gvItems.HideEditor()
            Else
                Try
                    UpdateData("agPOLINEINV", "bPAY", "'" & e.Value.ToString & "'", "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                    UpdateData("agPOLINEINV", "iPAYUSERID", myDad.UserId.ToString, "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                    UpdateData("agPOLINEINV", "dPAYDATETIME", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSPOLINEINV=" & gvItems.GetRowCellValue(e.RowHandle, "INVID").ToString, myDad)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error updating the pay values.", "Error", False, False)
                End Try
            End If
        End If
        gvItems.Columns.Item("Pay").OptionsColumn.AllowEdit = True
    End Sub

    Private Sub gvItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvItems.Click
    End Sub

    Private Sub gvItems_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gvItems.FocusedColumnChanged
    End Sub

    ''' <summary>
    ''' Each row move after loading unlocks the reason column and shows the note for the new row.
    ''' </summary>
    Private Sub gvItems_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvItems.FocusedRowChanged
        If bPopItems = False Then
            gvItems.Columns.Item("Inv Diff Reason").OptionsColumn.AllowEdit = True
        End If
        If e.FocusedRowHandle >= 0 Then
            ShowItemNote(e.FocusedRowHandle)
        End If
    End Sub

    ''' <summary>
    ''' The panel is shown only for lines with an invoiced qty. bPopNote is raised around the load
    ''' so the memo's change event does not mark the note as edited. If GetText throws, the memo
    ''' keeps its previous text.
    ''' </summary>
    Private Sub ShowItemNote(ByVal myRowNum As Integer)

        If gvItems.GetRowCellValue(myRowNum, "Inv Qty") <> 0 Then
            pNotes.Visible = True
            bPopNote = True
            Try
                meItemNote.Text = GetText("sITEMNOTE", "agPOLINEINV", "SYSPOLINEINV=" & gvItems.GetRowCellValue(myRowNum, "INVID").ToString, myDad)
            Catch ex As Exception
            End Try
            bPopNote = False
        Else
            pNotes.Visible = False
        End If

    End Sub

    Private Sub gvItems_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvItems.GotFocus

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next row. The Try absorbs a failure past the last row.
    ''' </summary>
    Private Sub gvItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvItems.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                gvItems.FocusedRowHandle = gvItems.FocusedRowHandle + 1
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub gvItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gvItems.KeyPress
    End Sub

    ''' <summary>
    ''' Inv Qty colouring: light green when the invoiced qty reaches the order qty, orange-red when
    ''' it is below. The third test overrides that with orange when something has been invoiced.
    ''' Example with order qty 4: 0 is orange-red, 2 is orange, and 4 or 5 is light green. A
    ''' non-zero Inv Diff is shown as black on yellow.
    ''' </summary>
    Private Sub gvItems_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvItems.RowCellStyle
        Try

            If e.Column.FieldName = "Inv Qty" Then
                If gvItems.GetRowCellValue(e.RowHandle, "Order Qty") <= gvItems.GetRowCellValue(e.RowHandle, "Inv Qty") Then
                    e.Appearance.BackColor = Color.LightGreen
                End If
                If gvItems.GetRowCellValue(e.RowHandle, "Order Qty") > gvItems.GetRowCellValue(e.RowHandle, "Inv Qty") Then
                    e.Appearance.BackColor = Color.OrangeRed
                End If
                If gvItems.GetRowCellValue(e.RowHandle, "Order Qty") > gvItems.GetRowCellValue(e.RowHandle, "Inv Qty") Then
                    If gvItems.GetRowCellValue(e.RowHandle, "Inv Qty") <> 0 Then
                        e.Appearance.BackColor = Color.Orange
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

        Try
            If e.Column.FieldName = "Inv Diff" Then
                If gvItems.GetRowCellValue(e.RowHandle, "Inv Diff") <> 0 Then
                    e.Appearance.BackColor = Color.Yellow
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
        Catch ex As Exception
        End Try

        ' Runs after the background is set so its brightness decides the text colour: above 0.5
        ' gives black, otherwise white.
        Try
            If e.Column.FieldName = "Inv Qty" Then

                Dim bg As Color = e.Appearance.BackColor
                Dim c As Color = Color.FromArgb(bg.ToArgb)
                If c.GetBrightness > 0.5 Then
                    e.Appearance.ForeColor = Color.Black
                Else
                    e.Appearance.ForeColor = Color.White
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets each line's Inv Qty to its Order Qty through the grid. Each assignment raises
    ''' CellValueChanged, which computes the amount and writes the invoice row. The PO list is then
    ''' reloaded the way it was built, by search or by filter.
    ''' </summary>
    Private Sub btnSetAllInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAllInv.Click
        If gvItems.RowCount <> 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to set all items as invoiced?", "Please Confirm", False, False) = 1 Then
                Dim i As Integer = 0
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                For i = 0 To gvItems.RowCount - 1
                    gvItems.SetRowCellValue(i, "Inv Qty", gvItems.GetRowCellValue(i, "Order Qty"))
                Next
                System.Windows.Forms.Cursor.Current = Cursors.Default
                If bPOSearch = False Then
                    RefreshPOList()
                Else
                    PopPOList("", txtFindPO.Text)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes every invoice row for the focused PO in one call, then reloads the PO list the way
    ''' it was built.
    ''' </summary>
    Private Sub btnResetItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetItems.Click
        If gvItems.RowCount <> 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to reset all the invoiced qty's back to 0?", "Please Confirm", False, False) = 1 Then
                DeleteData("agPOLINEINV", "iPONO=" & gvPOs.GetRowCellValue(gvPOs.FocusedRowHandle, "PO No").ToString, myDad)
                If bPOSearch = False Then
                    RefreshPOList()
                Else
                    PopPOList("", txtFindPO.Text)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colours UnInvQty as the line grid colours Inv Qty, with later tests overriding earlier ones.
    ''' Example with TotQty 8: 0 is light green, 8 is orange-red, 3 is orange. Unlike the line grid,
    ''' the contrast text colour below applies to every column.
    ''' </summary>
    Private Sub gvPOs_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvPOs.RowCellStyle

        Try
            If e.Column.FieldName = "UnInvQty" Then

                If gvPOs.GetRowCellValue(e.RowHandle, "UnInvQty") = 0 Then
                    e.Appearance.BackColor = Color.LightGreen
                End If
                If gvPOs.GetRowCellValue(e.RowHandle, "UnInvQty") = gvPOs.GetRowCellValue(e.RowHandle, "TotQty") Then
                    e.Appearance.BackColor = Color.OrangeRed
                End If
                If gvPOs.GetRowCellValue(e.RowHandle, "UnInvQty") < gvPOs.GetRowCellValue(e.RowHandle, "TotQty") Then
                    If gvPOs.GetRowCellValue(e.RowHandle, "UnInvQty") <> 0 Then
                        e.Appearance.BackColor = Color.Orange
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

        Try
            Dim bg As Color = e.Appearance.BackColor
            Dim c As Color = Color.FromArgb(bg.ToArgb)
            If c.GetBrightness > 0.5 Then
                e.Appearance.ForeColor = Color.Black
            Else
                e.Appearance.ForeColor = Color.White
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same outstanding-sum subquery as PopPOList's UnInvQty column; a failed query returns 0.
    ''' </summary>
    Private Function CheckPOInvQty(ByVal myPONum As String) As Double
        Dim sql As String = ""
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim rtnval As Double = 0
        sql = "SELECT SUM(s3POLINE.pQTY - ISNULL(agPOLINEINV.fINVQTY, 0)) AS tot "
        sql &= "FROM agPOLINEINV FULL OUTER JOIN "
        sql &= "s3POLINE ON agPOLINEINV.iPOLINEID = s3POLINE.SYSID "
        sql &= "WHERE s3POLINE.pPONO = " & myPONum
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = sql
        Try
            rtnval = FixNullDbl(cmd.ExecuteScalar)
        Catch ex As Exception
        End Try
        Return rtnval
    End Function

    Private Sub btnCopyItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyItems.Click
        If gvItems.RowCount <> 0 Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Multi-select is switched on only so select-all can copy every row, and is switched
            ' off again afterwards.
            gvItems.OptionsSelection.MultiSelect = True
            gvItems.SelectAll()
            Try
                gvItems.CopyToClipboard()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error copying the items to the clipboard.", "Error", False, False)
            End Try
            gvItems.OptionsSelection.MultiSelect = False
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub chkboxShowUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowUser.CheckedChanged
        Try
            gvItems.Columns.Item("UserMod").Visible = chkboxShowUser.Checked
            gvItems.Columns.Item("DatePay").Visible = chkboxShowUser.Checked
            gvItems.Columns.Item("UserPay").Visible = chkboxShowUser.Checked
            gvItems.Columns.Item("UserAdd").Visible = chkboxShowUser.Checked
            gvItems.Columns.Item("DateMod").Visible = chkboxShowUser.Checked
            gvItems.Columns.Item("DateAdd").Visible = chkboxShowUser.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gvPOs_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles gvPOs.SelectionChanged

    End Sub

    ''' <summary>
    ''' Ignored while rows are loading and when cleared to -1. Index 0 marks the lines as paid and
    ''' any other index as unpaid, and the prompt uses the radio item's description. Declining
    ''' resets to -1, which re-enters this handler and stops at the index test.
    ''' </summary>
    Private Sub rgPay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgPay.SelectedIndexChanged
        If bPopItems = False Then
            If rgPay.SelectedIndex >= 0 Then
                If cMsgBox("Yes", "No", "Are you sure you want to " & rgPay.Properties.Items(rgPay.SelectedIndex).Description, "Please Confirm", False, False) = 1 Then
                    If rgPay.SelectedIndex = 0 Then
                        SetItemsPay(True)
                    Else
                        SetItemsPay(False)
                    End If
                Else
                    rgPay.SelectedIndex = -1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only lines with a non-zero Inv Qty are changed. The grid cell is set directly, and
    ''' CellValueChanged skips colPay, so the database is written once here per line.
    ''' </summary>
    Private Sub SetItemsPay(ByVal bVal As Boolean)
        Dim i As Integer = 0
        For i = 0 To gvItems.RowCount - 1
            If gvItems.GetRowCellValue(i, "Inv Qty") <> 0 Then
                gvItems.SetRowCellValue(i, "Pay", bVal)
                Try
                    UpdateData("agPOLINEINV", "bPAY", "'" & bVal.ToString & "'", "SYSPOLINEINV=" & gvItems.GetRowCellValue(i, "INVID").ToString, myDad)
                    UpdateData("agPOLINEINV", "iPAYUSERID", myDad.UserId.ToString, "SYSPOLINEINV=" & gvItems.GetRowCellValue(i, "INVID").ToString, myDad)
                    UpdateData("agPOLINEINV", "dPAYDATETIME", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSPOLINEINV=" & gvItems.GetRowCellValue(i, "INVID").ToString, myDad)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error updating the pay values.", "Error", False, False)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves to the focused line's INVID, which is why the prompts elsewhere run before focus
    ''' changes. After the attempt, the button is disabled and the flag cleared.
    ''' </summary>
    Private Sub btnSaveItemNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveItemNote.Click
        Try
            UpdateData("agPOLINEINV", "sITEMNOTE", "'" & CheckString(meItemNote.Text) & "'", "SYSPOLINEINV=" & gvItems.GetRowCellValue(gvItems.FocusedRowHandle, "INVID").ToString, myDad)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error saving the item note.", "Error", False, False)
        End Try
        btnSaveItemNote.Enabled = False
        bNoteChanged = False
    End Sub

    ''' <summary>
    ''' Bound to meItemNote. Only user edits, not ShowItemNote's load, enable saving.
    ''' </summary>
    Private Sub MemoEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles meItemNote.EditValueChanged
        If bPopNote = False Then
            bNoteChanged = True
            btnSaveItemNote.Enabled = True
        End If
    End Sub

    Private Sub meItemNote_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles meItemNote.KeyPress

    End Sub

    Private Sub rgTypeOpts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgTypeOpts.Click

    End Sub

    ''' <summary>
    ''' Clearing to -1, as btnRefresh_Click does, does not requery here.
    ''' </summary>
    Private Sub rgTypeOpts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgTypeOpts.SelectedIndexChanged
        If rgTypeOpts.SelectedIndex >= 0 Then
            Call RefreshPOList()
        End If
    End Sub
End Class
