' Keeps sales-order versions in step with the live order on this form: it copies rows between live
' order tables and their agREVISIONS counterparts, promotes a chosen version back to live, shows a
' version's details and notes, and finds orders by purchase order number. Each Copy method deletes
' the target rows for the order (and for the version, in revision tables) and then runs an INSERT
' ... SELECT from the source, all on myDad.myOleConnection with positional ? parameters.
' btnSetAsCurVer_Click runs the ToLive copies before the grid and total refreshes, because those
' refreshes read the live tables. Control hooks set bOrderInfoChg when order fields are edited.
' txtFindPO_ButtonClick turns supplier references that begin with "SO" into an order-number
' filter.
Imports System
Imports System.Windows.Forms
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Imaging


Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Replaces the order's live agORDERPRICE rows with the rows saved for version myVerNo in
    ''' agREVISIONSORDERPRICE. The delete runs first so the insert cannot add duplicates.
    ''' ExecuteScalar is used only to run each statement, and its result is discarded.
    ''' </summary>
    Private Sub CopyNewVerPriceingToLive(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim sSQL As String = ""
        Dim dataComm As New OleDbCommand

        sSQL = "DELETE FROM agORDERPRICE WHERE OrderNo=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@OrderNo", myOrdNo)
        dataComm.ExecuteScalar()

        ' The INSERT has no column list, so the SELECT columns map to agORDERPRICE by position.
        ' The explicit list from ReturnOrdPriceCols leaves out the revision table's iREVISIONNO.
        sSQL = "INSERT INTO agORDERPRICE " & _
                "SELECT " & ReturnOrdPriceCols() & " FROM agREVISIONSORDERPRICE WHERE OrderNo="
        ' OLE DB parameters are matched by position, so they are added in the order the ? markers
        ' appear: order number first, then version.
        sSQL = sSQL & "? AND iREVISIONNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@OrderNo", myOrdNo)
        dataComm.Parameters.AddWithValue("@iREVISIONNO", myVerNo)
        dataComm.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Copies the opposite way, from live to revision: it snapshots the order's live service codes
    ''' as version myVerNo. The existing snapshot for that order and version is deleted first, so a
    ''' rerun replaces it instead of duplicating it.
    ''' </summary>
    Private Sub CopyNewVerServiceCodes(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim sSQL As String = ""
        Dim dataComm As New OleDbCommand

        sSQL = "DELETE FROM agREVISIONSORDERSERVICECODES WHERE iORDNO=? AND iREVISIONNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.Parameters.AddWithValue("@iREVISIONNO", myVerNo)
        dataComm.ExecuteScalar()

        ' SELECT *,? appends the version as the last column. This needs
        ' agREVISIONSORDERSERVICECODES to hold the live columns in the same order, followed by the
        ' revision number. The revision parameter is added first because its ? comes before
        ' iORDNO=? in the text.
        sSQL = "INSERT INTO agREVISIONSORDERSERVICECODES SELECT *,? FROM agORDERSERVICECODES WHERE iORDNO=?"

        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iREVISIONNO", myVerNo)
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Reverse of CopyNewVerServiceCodes: clears the live service codes for the order and refills
    ''' them from version myVerNo.
    ''' </summary>
    Private Sub CopyNewVerServiceCodesToLive(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim sSQL As String = ""
        Dim dataComm As New OleDbCommand

        sSQL = "DELETE FROM agORDERSERVICECODES WHERE iORDNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.ExecuteScalar()

        ' An explicit column list is used because the revision table has the extra revision
        ' column. SELECT * would return one column too many for agORDERSERVICECODES.
        sSQL = _
                "INSERT INTO agORDERSERVICECODES " & _
                "SELECT " & ReturnOrdServiceCodeCols() & " FROM agREVISIONSORDERSERVICECODES WHERE " & _
                "iORDNO=?" & _
                " AND iREVISIONNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.Parameters.AddWithValue("@iREVISIONNO", myVerNo)
        dataComm.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Snapshots the live service schedule as version myVerNo, using the same delete-then-insert
    ''' pattern as CopyNewVerServiceCodes.
    ''' </summary>
    Private Sub CopyNewVerServiceSched(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim sSQL As String = ""
        Dim dataComm As New OleDbCommand

        sSQL = "DELETE FROM agREVISIONSORDERSERVICESCHED WHERE iORDNO=? AND iREVISIONNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.Parameters.AddWithValue("@iREVISIONNO", myVerNo)
        dataComm.ExecuteScalar()
        ' As with the service codes, the version value is the trailing column, so its parameter is
        ' added before the order number.
        sSQL = "INSERT INTO agREVISIONSORDERSERVICESCHED SELECT *,? FROM agORDERSERVICESCHED WHERE iORDNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iREVISIONNO", myVerNo)
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.ExecuteScalar()

    End Sub

    ''' <summary>
    ''' Restores the live service schedule from version myVerNo.
    ''' </summary>
    Private Sub CopyNewVerServiceSchedToLive(ByVal myOrdNo As String, ByVal myVerNo As String)
        Dim sSQL As String = ""
        Dim dataComm As New OleDbCommand

        sSQL = "DELETE FROM agORDERSERVICESCHED WHERE iORDNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.ExecuteScalar()
        ' ReturnOrdServiceSchedCols leaves out the revision number, so the selected columns line
        ' up with agORDERSERVICESCHED.
        sSQL = _
                "INSERT INTO agORDERSERVICESCHED " & _
                "SELECT " & ReturnOrdServiceSchedCols() & " FROM agREVISIONSORDERSERVICESCHED WHERE " & _
                "iORDNO=?" & _
                " AND iREVISIONNO=?"
        dataComm.CommandText = sSQL
        dataComm.Connection = myDad.myOleConnection
        dataComm.Parameters.Clear()
        dataComm.Parameters.AddWithValue("@iORDNO", myOrdNo)
        dataComm.Parameters.AddWithValue("@iREVISIONNO", myVerNo)
        dataComm.ExecuteScalar()

    End Sub

    ''' <summary>
    ''' The versions list is reloaded each time its tab is opened, so it shows changes made
    ''' elsewhere on the form.
    ''' </summary>
    Private Sub xtcOrderInfo_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles xtcOrderInfo.SelectedPageChanged
        If e.Page Is xtpOrderVers Then
            GetOrderVersions()
        End If
    End Sub

    ''' <summary>
    ''' Promotes the focused version to the live order. A negative row handle does nothing.
    ''' Promotion is allowed only while the order status equals cnstENQORDER or cnstPREORDER; any
    ''' other status shows a message.
    ''' </summary>
    Private Sub btnSetAsCurVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAsCurVer.Click
        If gvOrderVers.FocusedRowHandle >= 0 Then
            Dim cOrdStatus As String = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)
            Dim iNewVer As String
            If cOrdStatus = s3GBCode.cnstENQORDER Or cOrdStatus = s3GBCode.cnstPREORDER Then
                SetOrderVersionsFalse(iOrdNo, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version"), True)
                CopyNewVerItemsToLive(iOrdNo, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version"))
                CopyNewVerPriceingToLive(iOrdNo, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version"))
                CopyNewVerServiceCodesToLive(iOrdNo, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version"))
                CopyNewVerServiceSchedToLive(iOrdNo, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version"))
                ' These reloads must follow the copies, because they display the live tables that
                ' were just overwritten.
                GetOrderItems()
                PopServiceItems(iOrdNo)
                PopServScheduler(iOrdNo, (chkboxShowInfoForAllOrders.CheckState))
                GetListPriceTotals()
                GetInvoicePrices(False, "")
                GetInvoiceTotals(False, "")
                GetOrderVersions()
                ' Document flags: bCURRENTVER is cleared on the order's documents for every other
                ' SO version, then set only on the highest REVISION of the chosen version. For
                ' example, if version 3 has document revisions 1, 2 and 4, only revision 4 ends up
                ' True. These reads come after GetOrderVersions, so they use whatever row is
                ' focused once it returns.
                UpdateData("agDOCUMENTSTORE", "bCURRENTVER", "'False'", "LINKID=" & iOrdNo & " AND iSOVer<>" & gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version").ToString)
                iNewVer = s3GBCode.GetMaxVal("REVISION", "agDOCUMENTSTORE", "LINKID=" & iOrdNo & " AND iSOVer='" & gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version").ToString & "'", myDad)
                UpdateData("agDOCUMENTSTORE", "bCURRENTVER", "'True'", "LINKID=" & iOrdNo & " AND iSOVer=" & gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version").ToString & " AND REVISION=" & iNewVer.ToString)
            Else
                ' Shown when the status is neither enquiry nor pre-order; no data changes on this
                ' path.
                s3GBCode.cMsgBoxOK("Ok", "You cannot set this version as current as the order status no longer allows it.", "Information", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Column list for order detail rows. The trailing space keeps it apart from a following FROM
    ''' when concatenated.
    ''' </summary>
    Private Function ReturnOrdDetailCols() As String
        Dim sColsList As String = ""
        sColsList = "SYSID, sITEM, sRANGE, sCARCASS, sHANDLE, sDRAWER, sHANDING, sDECOREND, sDECORHAND, sQTY, sLENGTH, sCOST, sLIST, sUSERMOD, sUSERDATE, "
        sColsList = sColsList + "sORDERID, sTotalDisc, sLINENOTES, sDETPROG, sDRAWERSMADE, sPONO, sEXPLODED, sWIDTH, sRETURNED, sROUTES, sPARENT, sDETEXPLODED,"
        sColsList = sColsList + "sTFITEMID, sWTOPORD, sBFLUSH, SYSCURRENCIES, sEXCHRATE, sROUTESTAGE, sCOLLSETITEMSCHED, sPROMOITEM, sITEMCODE, sIGNORELIST, sVATRATE "
        Return sColsList
    End Function

    ''' <summary>
    ''' Pricing columns used by CopyNewVerPriceingToLive. Because that insert has no column list,
    ''' their count and order must match agORDERPRICE.
    ''' </summary>
    Private Function ReturnOrdPriceCols() As String
        Dim sColsList As String = ""
        sColsList = "sysOrderPrice, OrderNo, sysInvoiceValues, NetValue, VAT, bOverrideVAT, fOverrideVAL, vPaymentOpt, iUserMod, dUserDate, fVATRate "
        Return sColsList
    End Function

    ''' <summary>
    ''' Service code columns used by CopyNewVerServiceCodesToLive. Their order must match
    ''' agORDERSERVICECODES.
    ''' </summary>
    Private Function ReturnOrdServiceCodeCols() As String
        Dim sColsList As String = ""
        sColsList = "SYSORDERSERVICECODES, iORDNO, iSTOCKID, rQTY, mLISTPRICE, iRANGEID, bSCHEDULED, iADDBY, dADDDATE, iMODBY, dMODDATE, "
        sColsList = sColsList + "SYSORDERSERVICESCHED, mDISCPRICE "
        Return sColsList
    End Function

    ''' <summary>
    ''' Service schedule columns used by CopyNewVerServiceSchedToLive. Their order must match
    ''' agORDERSERVICESCHED.
    ''' </summary>
    Private Function ReturnOrdServiceSchedCols() As String
        Dim sColsList As String = ""
        sColsList = "SYSORDERSERVICESCHED, iORDNO, iUSERID, dFROM, dTO, iADDBY, dADDDATE, iMODBY, dMODDATE, vNOTES, iSUPPID, SYSORDERSERVICECODES, "
        sColsList = sColsList + "bPOCREATED, iPONO "
        Return sColsList
    End Function

    ''' <summary>
    ''' Keeps the notes editor showing the Notes cell of the focused version row.
    ''' </summary>
    Private Sub gvOrderVers_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvOrderVers.FocusedRowChanged
        meOrdVerNotes.Text = gvOrderVers.GetRowCellValue(e.FocusedRowHandle, "Notes")
    End Sub

    ''' <summary>
    ''' Saves the edited notes into the agREVISIONS row whose SYSREVISIONS equals the row's ID. The
    ''' text goes through CheckString before it is wrapped in quotes, and the list is then reloaded.
    ''' </summary>
    Private Sub btnUpdateVerNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateVerNotes.Click
        If gvOrderVers.FocusedRowHandle >= 0 Then
            UpdateData("agREVISIONS", "sNOTES", "'" & s3GBCode.CheckString(meOrdVerNotes.Text) & "'", "SYSREVISIONS=" & gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "ID").ToString)
            GetOrderVersions()
        End If
    End Sub

    ''' <summary>
    ''' Adds a stored-document row for the order's current version. If the current revision number
    ''' comes back as 0, nothing is written. For order 1234 the row gets the name 'ORDACK1234.pdf',
    ''' the refNum 'ORDACK1234', a new seed as its key, the next revision from
    ''' getNextRevisionNumber, a timestamp, the user ID, bCurrentVer True and iSOVer set to the
    ''' current version.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim iRevNo As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
        Dim sSQL As String
        Dim sValues As String
        Dim lNewSeed As Long
        Dim iNewRev As Integer
        If iRevNo = 0 Then
            Exit Sub
        End If
        ' The column list and sValues must stay aligned: 11 columns and 11 values, in the same
        ' order.
        sSQL = "SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, "
        sSQL = sSQL & "refNum, linkID, bCurrentVer, iSOVer"
        lNewSeed = s3GBCode.GetNewSeed(myDad)
        iNewRev = s3GBCode.getNextRevisionNumber("ORDACK" & iOrdNo & ".pdf", myDad, 0)
        ' The upload date is formatted as MM/dd/yyyy HH:mm, quoted as text.
        sValues = lNewSeed.ToString & ",'ORDACK" & iOrdNo & ".pdf','.pdf'," & iNewRev.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myDad.UserId.ToString & ",'Sales Order','ORDACK" & iOrdNo & "'," & iOrdNo & ","
        sValues = sValues & "'True'," & iRevNo.ToString
        SaveData("agDOCUMENTSTORE", sSQL, sValues)
        ' Loads the content of c:\wood.jpg into the rDOCUMENT field of the row just saved, found
        ' by its seed.
        s3GBCode.PutFileIntoDB("rDOCUMENT", "agDOCUMENTSTORE", "SYSDOCUMENTSTOREID=" & lNewSeed.ToString, "c:\wood.jpg", myDad)
        ' Runs last so that the new row, already inserted as True, is the only current document
        ' for the order.
        UpdateData("agDOCUMENTSTORE", "bCURRENTVER", "'False'", "LINKID=" & iOrdNo & " AND SYSDOCUMENTSTOREID<>" & lNewSeed.ToString)
    End Sub

    ''' <summary>
    ''' Shows the focused version's items, list totals and invoice figures. The panel is hidden
    ''' while they load. The invoice routines receive True and the version number, whereas the live
    ''' refresh passes False and an empty string.
    ''' </summary>
    Private Sub btnViewOrdVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewOrdVer.Click
        If gvOrderVers.FocusedRowHandle >= 0 Then
            pRevisionDetails.Visible = False
            GetRevisionOrderItems(iOrdNo, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version").ToString)
            GetRevisionListPriceTotals(iOrdNo, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version").ToString)

            PopInvBoxs(True, True)
            GetInvoicePrices(True, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version").ToString)
            GetInvoiceTotals(True, gvOrderVers.GetRowCellValue(gvOrderVers.FocusedRowHandle, "Version").ToString)
            pRevisionDetails.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A negative handle (no row or a group row) clears the notes box instead of reading a cell.
    ''' </summary>
    Private Sub gvRevItems_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvRevItems.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            meRevItemNotes.Text = gvRevItems.GetRowCellValue(e.FocusedRowHandle, "Notes")
        Else
            meRevItemNotes.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Rows whose Item List value is 0 or less are drawn red, and rows with notes are underlined. A
    ''' cell value that cannot be compared raises an exception, which is swallowed, so that row
    ''' keeps whatever styling was already applied.
    ''' </summary>
    Private Sub gvRevItems_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvRevItems.RowStyle
        Try
            If gvRevItems.GetRowCellValue(e.RowHandle, "Item List") <= 0 Then
                e.Appearance.ForeColor = Color.Red
            End If
            If gvRevItems.GetRowCellValue(e.RowHandle, "Notes") <> "" Then
                e.Appearance.Font = New Font(gcRevItems.Font, FontStyle.Underline)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Hooks KeyPress on each direct child control, and SelectedIndexChanged on each ComboBoxEdit.
    ''' Controls with children are passed to ItterateControls first. Each call adds the handlers
    ''' again, so repeated calls on the same controls make every event run the handler more than
    ''' once.
    ''' </summary>
    Private Sub ItterateOrderInfoControls(ByVal ParentCont As Control)
        Dim curCtrl As Control
        For Each curCtrl In ParentCont.Controls
            If curCtrl.Controls.Count > 0 Then
                ItterateControls(curCtrl)
            End If
            Try
                AddHandler curCtrl.KeyPress, AddressOf OrderInfo_KeyPress
            Catch ex As Exception

            End Try
            ' Combo boxes also get SelectedIndexChanged, since picking from the list can happen
            ' without a key press.
            If TypeOf curCtrl Is ComboBoxEdit Then
                Try
                    Dim myCBox As ComboBoxEdit = curCtrl
                    AddHandler myCBox.SelectedIndexChanged, AddressOf OrderInfo_SelectedIndexChanged
                Catch ex As Exception

                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Any key press marks the order as changed, even during loading, unlike the selection handler
    ''' below.
    ''' </summary>
    Private Sub OrderInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        bOrderInfoChg = True
    End Sub

    ''' <summary>
    ''' Ignored while bOrderLoading is True, so combo values set while an order loads do not mark it
    ''' as changed.
    ''' </summary>
    Private Sub OrderInfo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If bOrderLoading = False Then
            bOrderInfoChg = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the alias lookup for the item range box.
    ''' </summary>
    Private Sub btnLUAliases1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUAliases1.Click
        ShowAlias(txtItemRange)
    End Sub

    ''' <summary>
    ''' Finds sales orders from a purchase order number. The text must be non-empty and pass
    ''' IsNumber. An exact PPONO match is tried first. Each pSUPPREF that begins with "SO"
    ''' (case-sensitive) has those two characters removed, and numeric remainders are joined with
    ''' commas; for example, "SO1045" gives "1045,".
    ''' </summary>
    Private Sub txtFindPO_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFindPO.ButtonClick
        Dim adtCurData1 As DataTable
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim sNewSearchOrds As String = ""
        Dim bCarryOn As Boolean = False
        If txtFindPO.Text <> "" And s3GBCode.IsNumber(txtFindPO.Text) Then
            Dim sSQL As String = "SELECT pSUPPREF FROM S3POMAIN where PPONO = ? AND PSUPPREF <> '' AND PSUPPREF IS NOT NULL"
            Dim dataComm As OleDbCommand
            Dim dataReader As OleDbDataReader
            Dim sStuff As String

            dataComm = New OleDbCommand(sSQL, myDad.myOleConnection)
            dataComm.Parameters.AddWithValue("@PPONO", txtFindPO.Text)
            dataReader = dataComm.ExecuteReader

            Dim iChars As Integer
            While dataReader.Read
                If dataReader("pSUPPREF").ToString().StartsWith("SO", StringComparison.Ordinal) Then
                    bCarryOn = True
                    sStuff = dataReader("pSUPPREF")
                    iChars = sStuff.Length
                    sStuff = sStuff.Substring(2, iChars - 2)
                    If s3GBCode.IsNumber(sStuff) Then
                        sNewSearchOrds = sNewSearchOrds & sStuff & ","
                    End If
                End If
            End While
            dataReader.Close()

            ' The LIKE search runs only if no SO-prefixed reference was found. A reference such as
            ' "SOX" sets bCarryOn without adding a number, which skips this fallback and can lead
            ' to the "No SO found" message.
            If bCarryOn = False Then
                sSQL = "SELECT pSUPPREF FROM S3POMAIN where PPONO LIKE ? AND PSUPPREF <> '' AND PSUPPREF IS NOT NULL"
                dataComm.CommandText = sSQL
                dataComm.Parameters.Clear()
                ' The wildcards make this a substring match, so "12" also matches 312 and 1200.
                dataComm.Parameters.AddWithValue("@PPONO", "%" & txtFindPO.Text & "%")
                dataReader = dataComm.ExecuteReader

                iChars = 0
                While dataReader.Read
                    If dataReader("pSUPPREF").ToString().StartsWith("SO", StringComparison.Ordinal) Then
                        bCarryOn = True
                        sStuff = dataReader("pSUPPREF")
                        iChars = sStuff.Length
                        sStuff = sStuff.Substring(2, iChars - 2)
                        If s3GBCode.IsNumber(sStuff) Then
                            sNewSearchOrds = sNewSearchOrds & sStuff & ","
                        End If
                    End If
                End While
                dataReader.Close()
            End If

            ' The trailing comma is removed, for example "1045,2210," becomes "1045,2210". The
            ' list is then tested against SYSID, LEGACYNO and LINKORDER.
            If sNewSearchOrds <> "" Then
                sNewSearchOrds = sNewSearchOrds.Substring(0, sNewSearchOrds.Length - 1)
                ' With chkboxIncFilter checked, the criterion is ANDed onto the current view
                ' through RefreshView. Otherwise PopSalesOrders loads using this criterion alone.
                If chkboxIncFilter.Checked = True Then
                    RefreshView(" AND (s3ORDERS.SYSID IN (" & sNewSearchOrds & ") OR s3ORDERS.LEGACYNO IN (" & sNewSearchOrds & ") OR s3ORDERS.LINKORDER IN (" & sNewSearchOrds & "))", "", False)
                Else
                    PopSalesOrders("", "", " (s3ORDERS.SYSID IN (" & sNewSearchOrds & ") OR s3ORDERS.LEGACYNO IN (" & sNewSearchOrds & ") OR s3ORDERS.LINKORDER IN (" & sNewSearchOrds & "))", "", "", "", "", "", "", "", "", "", "")
                End If
            Else
                ' adtCurData1 is never assigned, so this sets the grid's data source to Nothing,
                ' leaving it empty with no columns.
                dgViewOrders.Columns.Clear()
                dgOrders.DataSource = adtCurData1
                s3GBCode.cMsgBoxOK("OK", "No SO found for the PO you have searched for.", "Nothing found.", True, True)
            End If
            ' The readers are already closed at this point, so only the command is disposed here.
            dataComm.Dispose()
        Else
            s3GBCode.cMsgBoxOK("OK", "You haven't entered a PO number to search for or haven't entered a valid PO number.", "No PO Number Entered", True, True)
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' This handler is empty: editing the box does not search, only the button does.
    ''' </summary>
    Private Sub txtFindPO_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindPO.EditValueChanged

    End Sub
End Class
