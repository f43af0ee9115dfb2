' Loads, edits and saves the details page of one stock item, working with its parent stock-records
' form (frmStock) and the main form (myDad), whose ADO and OleDb connections it shares.
' popControls must run before updatePage. It fills the combos and the dispatch list, and it builds
' one category checkbox per S3ORDERTYPELEVEL1 row, which updatePage then ticks through
' stockCatColl. While a record loads, bUpdate is False so change handlers stay quiet; afterwards
' each edit calls frmStock.updatePrompt. saveChanges writes the description, postal types and
' categories as one batched command, then the list-price options when their flags are set.
' newItem, ImportItem and CopyDesc create new description and master rows keyed by
' s3GBCode.GetNewSeed.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrintingLinks

Public Class frmStockDetails
    ''' <summary>
    ''' Owning main form; every query here runs on its myConnection (ADO) or myOleConnection
    ''' (OleDb).
    ''' </summary>
    Public myDad As frmBELLEROPHON
    ''' <summary>
    ''' Parent stock-records form; this page writes its code and short description boxes, record
    ''' count and recordID, and calls its updatePrompt, getRecord and sub-forms.
    ''' </summary>
    Public frmStock As frmStockRecordsNew
    ''' <summary>
    ''' Stock master SYSID last loaded by updatePage; the list-price product grid and the category
    ''' reload both filter on it.
    ''' </summary>
    Public currStockID As Integer = 0
    ''' <summary>
    ''' Usable width of scPnl1, refreshed on every resize; popControls wraps the category checkboxes
    ''' against it.
    ''' </summary>
    Private pnlWidth As Integer
    ''' <summary>
    ''' Gate for change prompts: False while controls are filled from code, so handlers that test it
    ''' do not mark the record dirty; True once loading ends.
    ''' </summary>
    Public bUpdate As Boolean = False
    ''' <summary>
    ''' saveChanges does nothing unless this is True, and it resets it to False after every save
    ''' attempt.
    ''' </summary>
    Public bUpdateMade As Boolean = False
    ''' <summary>
    ''' True while selectTypeBox ticks category boxes, so stockCat_CheckedChanged does not rebuild
    ''' stockCatColl halfway through the loop.
    ''' </summary>
    Dim bLoading As Boolean = False
    ''' <summary>
    ''' Selected category ids (S3ORDERTYPELEVEL1 SYSIDs), each stored with its own value as the key,
    ''' so adding the same id twice throws and Contains tests membership by key.
    ''' </summary>
    Dim stockCatColl As New Collection
    ''' <summary>
    ''' Holds the key of the last item created by ImportItem.
    ''' </summary>
    Dim iStockSYSCODE As Integer = 0
    ''' <summary>
    ''' Set only by user clicks on the list-price radio groups or by product add and delete;
    ''' saveChanges calls UpdateListPriceOpts only when it is True.
    ''' </summary>
    Dim bListPriceOptsChg As Boolean = False
    ''' <summary>
    ''' True once the list-price product grid has been edited; it makes UpdateListPriceOpts rewrite
    ''' every product row from the grid.
    ''' </summary>
    Dim bListPriceProdsChg As Boolean = False

    ''' <summary>
    ''' Fills the page for stock master recID. It reads the record with ADO, reloads the transaction
    ''' grid, postal types and categories, then always reloads the list-price product grid. bUpdate
    ''' stays False throughout so none of these assignments raise a change prompt.
    ''' </summary>
    Sub updatePage(ByVal recID As Integer)
        Dim cmCommand As New OleDbCommand
        bUpdate = False
        Dim myOleDbAdapter As OleDbDataAdapter
        Dim dtJServe As DataTable
        Dim transTable As DataTable

        ' Clear the list-price dirty flags so that loading values into the radio groups is not
        ' mistaken for a user change.
        bListPriceProdsChg = False
        bListPriceOptsChg = False
        currStockID = recID
        cmCommand.Connection = myDad.myOleConnection
        Dim strSQL As String = ""
        Dim sCOND As String = ""
        Dim strSQLCOUNT As String = ""
        Dim recSTOCK As New ADODB.Recordset
        Dim rec As New ADODB.Recordset
        Dim s As String
        recSTOCK.ActiveConnection = myDad.myConnection
        rec.ActiveConnection = myDad.myConnection

        ' Only the description table is inner-joined; levels, types, user and subtype are
        ' left-joined, so an item missing those rows still loads with blanks. A master row with no
        ' description row is never returned.
        strSQL = "SELECT     TOP (1) s3STOCKMASTER.SYSID, s3STOCKDESCRIPTION.sDESCRIPTION, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sOURCODE, "
        strSQL += " s3STOCKLEVELS.sCURRENT, s3STOCKTYPES.sTYPEDESC, agSTOCKSUBTYPES.sDESC, s3STOCKDESCRIPTION.sMADEIN, s3STOCKDESCRIPTION.sPUBLISH, "
        strSQL += " s3STOCKDESCRIPTION.sTAGGED, s3STOCKDESCRIPTION.sINGUIDE, s3USER.USERNAME, s3STOCKMASTER.sDATEMOD, s3STOCKMASTER.sTIMEMOD, "
        strSQL += " sEXPIRYDATE, sUSEEXPIRY, sACTIVATEDATE, sUSEACT, enableAlert, AlertText, sTIMEMOD, s3STOCKTYPES.bCOLLECTIONSET, SYSSTOCKCOLLSETFREQ, bUNIQUE, bNOREPLENISH, "
        ' ISNULL turns missing list-price settings into 0 or 'False', so the CInt and CBool
        ' conversions below never see DBNull.
        strSQL += " bPOSTALITEM, iPOSTTYPE, ISNULL(iLISTPRICEOPT,0) AS LPOPT, ISNULL(iLISTPRICEAFFECT,0) AS LPAFF, ISNULL(iLISTPRICERND,'False') AS LPRND, "
        strSQL += "ISNULL(iLISTPRICERNDOPT,0) AS LPRNDOPT "

        sCOND = " FROM s3STOCKMASTER INNER JOIN"
        sCOND += " s3STOCKDESCRIPTION ON s3STOCKMASTER.SYSID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
        sCOND += " s3STOCKLEVELS ON s3STOCKMASTER.SYSID = s3STOCKLEVELS.sSTOCKID LEFT OUTER JOIN"
        sCOND += " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN"
        sCOND += " s3USER ON s3STOCKMASTER.sUSERMOD = s3USER.SYSID LEFT OUTER JOIN"
        sCOND += " agSTOCKSUBTYPES ON s3STOCKDESCRIPTION.SYSSTOCKSUBTYPES = agSTOCKSUBTYPES.SYSSTOCKSUBTYPES"

        strSQL += sCOND

        ' Counts every master row, whatever recID is, for the record-count label on the parent
        ' form.
        strSQLCOUNT = "SELECT COUNT(s3STOCKMASTER.SYSID) FROM s3STOCKMASTER"
        cmCommand.CommandText = strSQLCOUNT
        frmStock.txtRecCount.Text = "Record Count: " & s3GBCode.FixNullInt(cmCommand.ExecuteScalar())

        ' With recID of 0 or less there is no WHERE, so TOP (1) without ORDER BY returns whichever
        ' row the server gives first.
        If recID > 0 Then
            strSQL = strSQL & " WHERE s3STOCKMASTER.SYSID = " & recID
        End If

        ' Keyset cursor; an empty result leaves EOF True and skips all of the control filling
        ' below.
        recSTOCK.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If Not recSTOCK.EOF Then
            recSTOCK.MoveFirst()
            frmStock.recordID = recSTOCK.Fields("SYSID").Value
            txtTitle.Text = "Stock Transaction History for " & recSTOCK.Fields("sOURCODE").Value
            frmStock.txtStockCode.Text = s3GBCode.FixNull(recSTOCK.Fields("sOURCODE").Value)
            frmStock.txtSDesc.Text = s3GBCode.FixNull(recSTOCK.Fields("sSHORTDESC").Value)
            txtLDesc.Text = s3GBCode.FixNull(recSTOCK.Fields("sDESCRIPTION").Value)
            cbStockType.Text = s3GBCode.FixNull(recSTOCK.Fields("sTYPEDESC").Value)
            cbSubType.Text = s3GBCode.FixNull(recSTOCK.Fields("sDESC").Value)
            chMadeIn.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("sMADEIN").Value)
            chAvail.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("sPUBLISH").Value)
            chTagged.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("sTAGGED").Value)
            chPub.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("sINGUIDE").Value)
            chExpiry.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("sUSEEXPIRY").Value)
            chActive.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("sUSEACT").Value)
            chAlert.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("enableAlert").Value)
            chUnique.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("bUNIQUE").Value)
            chReplen.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("bNOREPLENISH").Value)
            chPost.Checked = s3GBCode.FixNullBool(recSTOCK.Fields("bPOSTALITEM").Value)

            ' Stored option numbers are used directly as radio-group indexes. An item never given
            ' list-price settings opens with all three groups at index 0 and rounding unticked.
            rgListType.SelectedIndex = CInt(recSTOCK.Fields("LPOPT").Value)
            rgListOpt.SelectedIndex = CInt(recSTOCK.Fields("LPAFF").Value)
            chkboxListOptRound.Checked = CBool(recSTOCK.Fields("LPRND").Value)
            rgListRound.SelectedIndex = CInt(recSTOCK.Fields("LPRNDOPT").Value)


            transTable = New DataTable

            ' The parent form builds the transaction DataSet; only its "Transactions" table is
            ' bound here.
            transTable = frmStock.getTransGrid(frmStock.recordID, True).Tables("Transactions")
            grdStockTrans.DataSource = transTable
            ' Columns exist only after the grid has bound data, so hiding is skipped for an empty
            ' binding.
            If grdViewStockTrans.Columns.Count > 0 Then
                grdViewStockTrans.Columns("sysSTOCKTRANSACTION").Visible = False
                ' Keeps the first nine columns except the key; every column from index 9 onward is
                ' hidden, e.g. a 12-column table shows indexes 0 to 8 minus sysSTOCKTRANSACTION.
                For i As Integer = 9 To grdViewStockTrans.Columns.Count - 1
                    grdViewStockTrans.Columns(i).Visible = False
                Next i
                grdViewStockTrans.OptionsDetail.ShowDetailTabs = False
            End If

            ' Every postal type is unticked first, so a non-postal item, or one with no saved
            ' rows, shows none ticked.
            Dim i3 As Integer = 0
            For i3 = 0 To chLBPostTypes.ItemCount - 1
                chLBPostTypes.Items(i3).CheckState = CheckState.Unchecked
            Next
            If s3GBCode.FixNullBool(recSTOCK.Fields("bPOSTALITEM").Value) = True Then
                strSQL = "SELECT agDISPATCHTYPES.sNAME FROM agSTOCKPOSTDETAILS INNER JOIN agDISPATCHTYPES ON agSTOCKPOSTDETAILS.sPostType = agDISPATCHTYPES.SYSDISPATCHTYPES WHERE SSTOCKID = " & frmStock.recordID
                rec.Open(strSQL)
                If Not rec.EOF Then
                    rec.MoveFirst()
                    Do
                        For i3 = 0 To chLBPostTypes.ItemCount - 1
                            ' Saved dispatch rows are matched to list items by their display name,
                            ' not by id, so a renamed dispatch type stays unticked.
                            If chLBPostTypes.Items(i3).ToString = rec.Fields("sName").Value.ToString Then
                                chLBPostTypes.Items(i3).CheckState = CheckState.Checked
                            End If
                        Next
                        rec.MoveNext()
                    Loop Until rec.EOF
                End If
                rec.Close()
                ' The default dispatch type is looked up by the item's IPOSTTYPE and selected by
                ' its name text.
                cbDefPost.SelectedItem = s3GBCode.GetText("sName", "agDISPATCHTYPES", "SYSDISPATCHTYPES = " & recSTOCK.Fields("IPOSTTYPE").Value, myDad)
            End If
            ' The collection-frequency label and combo appear only for stock types flagged as
            ' collection sets.
            If s3GBCode.FixNullBool(recSTOCK.Fields("BCOLLECTIONSET").Value) = True Then
                LabelControl4.Visible = True
                cbCollFreq.Visible = True
                cbCollFreq.Text = s3GBCode.GetText("vNAME", "agSTOCKCOLLSETFREQ", "SYSSTOCKCOLLSETFREQ=" & s3GBCode.FixNullInt(recSTOCK.Fields("SYSSTOCKCOLLSETFREQ").Value).ToString, myDad)
            Else
                LabelControl4.Visible = False
                cbCollFreq.Visible = False
            End If

            txtAlertText.Text = s3GBCode.FixNull(recSTOCK.Fields("AlertText").Value)

            ' Date pickers are enabled and filled only when their checkbox is set; otherwise they
            ' are emptied and disabled.
            If chActive.Checked = True Then
                dtAct.Enabled = True
                dtAct.DateTime = recSTOCK.Fields("sACTIVATEDATE").Value
            Else
                dtAct.EditValue = ""
                dtAct.Enabled = False
            End If

            If chExpiry.Checked = True Then
                dtExp.Enabled = True
                dtExp.DateTime = recSTOCK.Fields("SEXPIRYDATE").Value
            Else
                dtExp.EditValue = ""
                dtExp.Enabled = False
            End If

            If chAlert.Checked = True Then
                txtAlertText.Enabled = True
            Else
                txtAlertText.Enabled = False
            End If


            ' Passing False resets the parent's pending-change prompt for the freshly loaded
            ' record.
            frmStock.updatePrompt(False, "details")

            ' The category collection is rebuilt from agSTOCKAVAILABILITY; selectTypeBox later
            ' ticks the checkboxes from it.
            stockCatColl.Clear()
            Dim rec3 As New ADODB.Recordset
            rec3.ActiveConnection = myDad.myConnection
            rec3.Open("SELECT * FROM agSTOCKAVAILABILITY WHERE stockID = " & currStockID.ToString)

            If Not rec3.EOF Then
                rec3.MoveFirst()

                Do
                    ' The STOCKTYPE value is both item and key; a repeated category row for one
                    ' item would make Add throw.
                    stockCatColl.Add(rec3.Fields("STOCKTYPE").Value, rec3.Fields("STOCKTYPE").Value)
                    rec3.MoveNext()
                Loop Until rec3.EOF
            End If
            rec3.Close()


        End If

        ' Binding an empty table first clears the old rows before the new query runs.
        Dim dtJ As New DataTable("Clear")
        Dim ds As DataTable

        ' Runs even when no stock row was found, using currStockID, which has already been set to
        ' recID.
        gcListProds.DataSource = dtJ
        s = "SELECT agSTOCKLISTPRICEPRODOPTS.SYSSTOCKLISTPRICEPRODOPTS AS ID, agSTOCKLISTPRICEPRODOPTS.iPRODTYPEID AS PRODID, s3STOCKTYPES.sTYPEDESC AS [Prod Type] "
        s += "FROM agSTOCKLISTPRICEPRODOPTS LEFT OUTER JOIN "
        s += "s3STOCKTYPES ON agSTOCKLISTPRICEPRODOPTS.iPRODTYPEID = s3STOCKTYPES.SYSID "
        s += "WHERE agSTOCKLISTPRICEPRODOPTS.iSTOCKID=" & currStockID.ToString

        myOleDbAdapter = New OleDbDataAdapter(s, myDad.myOleConnection)
        ds = New DataTable("ListProds")

        myOleDbAdapter.Fill(ds)

        gcListProds.DataSource = ds
        ' ID and PRODID are kept for saving in UpdateListPriceOpts but hidden from view.
        gvListProds.Columns("ID").Visible = False
        gvListProds.Columns("PRODID").Visible = False
        gvListProds.Columns("Prod Type").Width = 190

        ' Ticks the category checkboxes to match stockCatColl; needs the checkboxes made by
        ' popControls.
        selectTypeBox(recID)

        recSTOCK.Close()
        ' From here on, control events made by the user raise the update prompt.
        bUpdate = True
    End Sub

    ''' <summary>
    ''' Rebuilds every lookup list and the dynamic category checkboxes from the database. It must
    ''' run before updatePage, because selectTypeBox finds the checkboxes by the names created here.
    ''' </summary>
    Sub popControls()
        Dim rec As New ADODB.Recordset
        Dim s As String = ""
        Dim currXPos As Integer = 0
        Dim headerYPos As Integer = 25
        Dim lblHdr As DevExpress.XtraEditors.LabelControl
        Dim oldChkBx As DevExpress.XtraEditors.CheckEdit

        ' Removes the previous dynamic checkboxes so a second call does not stack duplicates in
        ' scPnl1.
        scPnl1.Controls.Clear()
        cbDefPost.Properties.Items.Clear()

        chLBPostTypes.Items.Clear()

        cbStockType.Properties.Items.Clear()
        cboxProdType.Properties.Items.Clear()
        cbSubType.Properties.Items.Clear()

        rec.ActiveConnection = myDad.myConnection

        ' The same stock-type list feeds both the item's type combo and the list-price
        ' product-type combo.
        s = "SELECT * FROM s3STOCKTYPES ORDER BY STYPEDESC"
        rec.Open(s)

        If Not rec.EOF Then
            rec.MoveFirst()
            Do
                cboxProdType.Properties.Items.Add(rec.Fields("sTypeDesc").Value)
                cbStockType.Properties.Items.Add(rec.Fields("sTypeDesc").Value)
                rec.MoveNext()
            Loop Until rec.EOF
        End If

        rec.Close()

        s = "SELECT * FROM agSTOCKSUBTYPES ORDER BY SDESC"
        rec.Open(s)

        If Not rec.EOF Then
            rec.MoveFirst()
            Do
                cbSubType.Properties.Items.Add(rec.Fields("sDesc").Value)
                rec.MoveNext()
            Loop Until rec.EOF
        End If

        rec.Close()


        ' One checkbox is created per category, named "ch" plus its LDESC; selectTypeBox and
        ' getTypeBox rely on that exact naming.
        s = "SELECT * FROM S3ORDERTYPELEVEL1 ORDER BY LDESC"
        rec.Open(s)

        If Not rec.EOF Then
            rec.MoveFirst()
            ' The layout starts at chPost's X position, with a bold "Category:" header at the
            ' first row's Y of 25.
            currXPos = chPost.Location.X
            lblHdr = New DevExpress.XtraEditors.LabelControl
            lblHdr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
            lblHdr.Text = "Category: "
            lblHdr.Location = New System.Drawing.Point(currXPos, headerYPos)
            scPnl1.Controls.Add(lblHdr)
            Do
                oldChkBx = New DevExpress.XtraEditors.CheckEdit
                oldChkBx.Name = "ch" & rec.Fields("LDESC").Value
                oldChkBx.Text = rec.Fields("LDESC").Value
                ' Each box sits 150 pixels right of the last. The wrap test runs after placing, so
                ' the next box starts a new row 15 pixels lower, e.g. with X 10, width 100 and
                ' pnlWidth 500 the boxes fall at 160, 310 and 460, then wrap to 160. If pnlWidth
                ' is still 0, every box wraps and they form one column at X+150.
                currXPos += 150
                oldChkBx.Location = New System.Drawing.Point(currXPos, headerYPos)
                scPnl1.Controls.Add(oldChkBx)

                If currXPos + oldChkBx.Width >= pnlWidth Then
                    currXPos = chPost.Location.X
                    headerYPos += 15
                End If
                ' Toggling a category rebuilds stockCatColl and may raise the update prompt.
                AddHandler oldChkBx.CheckedChanged, AddressOf stockCat_CheckedChanged
                rec.MoveNext()
            Loop Until rec.EOF
        End If

        rec.Close()


        s = "SELECT * FROM AGDISPATCHTYPES"
        rec.Open(s)

        If Not rec.EOF Then
            rec.MoveFirst()
            Do
                ' Dispatch types are added unticked; updatePage ticks them per item, and the
                ' chPost handler addresses the first three by index.
                chLBPostTypes.Items.Add(rec.Fields("sName").Value, CheckState.Unchecked)
                rec.MoveNext()
            Loop Until rec.EOF
        End If

        rec.Close()

        s = "SELECT * FROM agSTOCKCOLLSETFREQ"
        rec.Open(s)

        If Not rec.EOF Then
            rec.MoveFirst()
            Do
                cbCollFreq.Properties.Items.Add(rec.Fields("vName").Value)
                rec.MoveNext()
            Loop Until rec.EOF
        End If

        rec.Close()

        ' Help setup is called once the lists are filled.
        help()
    End Sub

    ''' <summary>
    ''' Keeps pnlWidth current for the checkbox wrap in popControls.
    ''' </summary>
    Private Sub frmStockDetails_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        pnlWidth = scPnl1.DisplayRectangle.Width
    End Sub

    ''' <summary>
    ''' Keeps the default-dispatch combo in step with the ticked postal types. With none ticked, the
    ''' combo is emptied and has no selection.
    ''' </summary>
    Private Sub chLBPostTypes_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chLBPostTypes.ItemCheck
        If chLBPostTypes.CheckedItems.Count = 0 Then
            cbDefPost.SelectedIndex = -1
            cbDefPost.Properties.Items.Clear()
        Else
            upDatePostDef()
        End If
        If bUpdate = True Then frmStock.updatePrompt(bUpdate, "details")
    End Sub

    ''' <summary>
    ''' Refills cbDefPost with the ticked dispatch types and selects the first; with none ticked the
    ''' combo stays empty.
    ''' </summary>
    Sub upDatePostDef()
        Dim i As Integer = 0
        cbDefPost.Properties.Items.Clear()
        For i = 0 To chLBPostTypes.CheckedItems.Count - 1
            cbDefPost.Properties.Items.Add(chLBPostTypes.CheckedItems(i))
            cbDefPost.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' Shared handler for the detail checkboxes. It enables the controls that depend on the
    ''' checkbox that fired, then raises the update prompt. chAlert arrives here through
    ''' CheckStateChanged and is kept out of the prompt; chAlert_CheckedChanged handles its prompt.
    ''' </summary>
    Private Sub chBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chAvail.CheckedChanged, chUnique.CheckedChanged, chPost.CheckedChanged, chExpiry.CheckedChanged, chActive.CheckedChanged, chAlert.CheckStateChanged, chReplen.CheckedChanged, chMadeIn.CheckedChanged, chTagged.CheckedChanged, chPub.CheckedChanged

        ' Late-bound read of the sender's Name picks the case below.
        Dim s As String = sender.name

        Select Case s
            Case "chExpiry"
                If chExpiry.Checked = True Then
                    dtExp.Enabled = True
                    ' Ticking the expiry or activation box by hand seeds its picker with the
                    ' current date and time, overwriting any earlier value.
                    dtExp.DateTime = Date.Now
                Else
                    dtExp.Enabled = False
                End If
            Case "chActive"
                If chActive.Checked = True Then
                    dtAct.Enabled = True
                    dtAct.DateTime = Date.Now
                Else
                    dtAct.Enabled = False
                End If
            Case "chAlert"
                If chAlert.Checked = True Then
                    txtAlertText.Enabled = True
                Else
                    txtAlertText.Enabled = False
                End If
            Case "chPost"
                ' Turning postal on with nothing ticked defaults to the first dispatch type. Items
                ' 0 to 2 are addressed directly, so the list needs at least three entries here.
                If chPost.Checked = True Then
                    chLBPostTypes.Enabled = True
                    If chLBPostTypes.CheckedItems.Count = 0 Then
                        chLBPostTypes.Items(0).CheckState = CheckState.Checked
                        chLBPostTypes.Items(1).CheckState = CheckState.Unchecked
                        chLBPostTypes.Items(2).CheckState = CheckState.Unchecked
                    End If
                    LabelControl3.Enabled = True
                    cbDefPost.Enabled = True
                Else
                    chLBPostTypes.Enabled = False
                    LabelControl3.Enabled = False
                    cbDefPost.Enabled = False
                End If
            Case ""

            Case Else

        End Select

        ' The alert box is excluded because its prompt depends on the alert text, checked in
        ' chAlert_CheckedChanged.
        If bUpdate = True Then
            If Not s = "chAlert" Then
                frmStock.updatePrompt(bUpdate, "details")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the edited page for stockID in one batched SQL command, then saves the list-price
    ''' options if they changed and refreshes the parent form. It refuses to save without a stock
    ''' type or with no category in stockCatColl. It acts only when bUpdateMade is set.
    ''' </summary>
    Sub saveChanges(ByVal stockID As Integer)
        If bUpdateMade = True Then
            If cbStockType.Text = "" Then
                s3GBCode.cMsgBoxOK("OK", "You haven't selected a stocktype for this item, please do so on the details tab.", "No Stock Type", True, True)
                Exit Sub
            End If

            Dim strSQL As String = ""
            Dim cmCommand As New OleDbCommand
            Dim strUpDate As String = ""
            Dim strChildUpDate As String = ""
            Dim myBool As Boolean
            Dim collFreqID As Integer = 0
            Dim i As Integer = 0

            cmCommand.Connection = myDad.myOleConnection

            ' The category check uses stockCatColl as last rebuilt by updatePage or a checkbox
            ' toggle; getTypeBox refreshes it again further down.
            If stockCatColl.Count = 0 Then

                s3GBCode.cMsgBoxOK("Ok", "You must select the category of the stock item.", "Error", False, False)

                Exit Sub
            End If
            ' Unchecked expiry or activation pickers are reset to a fixed date before formatting,
            ' so the UPDATE always has a valid date string.
            myBool = chExpiry.Checked
            If myBool = False Then
                dtExp.DateTime = CDate("01/01/1900")
            End If
            myBool = chActive.Checked
            If myBool = False Then
                dtAct.DateTime = CDate("01/01/1900")
            End If

            ' Postal rows are replaced, not merged: delete all, then one INSERT per ticked
            ' dispatch type, each with a fresh key and the dispatch id looked up by name.
            strSQL = "DELETE FROM agSTOCKPOSTDETAILS WHERE SSTOCKID = " & stockID & ";"
            For i = 0 To chLBPostTypes.CheckedItems.Count - 1
                strSQL += "INSERT INTO agSTOCKPOSTDETAILS (SYSSTOCKPOSTDETAILS, SSTOCKID, SPOSTTYPE) VALUES ("
                strSQL += s3GBCode.GetNewSeed(myDad).ToString & ", " _
                    & stockID & ", " _
                    & s3GBCode.GetID("SYSDISPATCHTYPES", "AGDISPATCHTYPES", "SNAME = '" & QuoteText(chLBPostTypes.CheckedItems(i)) & "'", myDad)
                strSQL += ");"
            Next i

            ' A blank alert text forces the alert off; bUpdate is dropped around the change so
            ' unticking it raises no prompt.
            If s3GBCode.CheckString(txtAlertText.Text) = "" Then
                bUpdate = False
                chAlert.Checked = False
                bUpdate = True
            End If

            ' The collection-frequency id is found by the combo text; the value for a non-matching
            ' name comes from s3GBCode.GetID.
            collFreqID = s3GBCode.GetID("SYSSTOCKCOLLSETFREQ", "agSTOCKCOLLSETFREQ", "VNAME = '" & QuoteText(cbCollFreq.Text) & "'", myDad)

            strUpDate = "UPDATE S3STOCKDESCRIPTION SET SDESCRIPTION = '" & s3GBCode.CheckString(txtLDesc.Text) & "', "
            strUpDate += "SSHORTDESC = '" & s3GBCode.CheckString(frmStock.txtSDesc.Text) & "',"

            ' The description and short description are shared with the longer child update, which
            ' adds the flags and lookups.
            strChildUpDate += strUpDate

            ' Booleans are concatenated as their text, e.g. 'True' or 'False', inside quotes.
            strChildUpDate += " SMADEIN = '" & chMadeIn.Checked & "', STAGGED = '" & chTagged.Checked & "',"
            strChildUpDate += " SPUBLISH = '" & chAvail.Checked & "', SINGUIDE = '" & chPub.Checked & "', "
            strChildUpDate += " SYSSTOCKSUBTYPES = " & s3GBCode.GetID("SYSSTOCKSUBTYPES", "agSTOCKSUBTYPES", "SDESC = '" & QuoteText(cbSubType.Text) & "'", myDad) & ","
            strChildUpDate += " SSTOCKTYPE = " & s3GBCode.GetID("SYSID", "S3STOCKTYPES", "STYPEDESC = '" & QuoteText(cbStockType.Text) & "'", myDad) & ", "
            ' Dates are written as MM/dd/yyyy text, e.g. an expiry picker on the 5th of March
            ' gives '03/05/…'.
            strChildUpDate += " SUSEEXPIRY = '" & chExpiry.Checked & "', SEXPIRYDATE = '" & Format(dtExp.DateTime, "MM/dd/yyyy") & "',"
            strChildUpDate += " SUSEACT = '" & chActive.Checked & "', sACTIVATEDATE = '" & Format(dtAct.DateTime, "MM/dd/yyyy") & "', enableAlert =  '" & chAlert.Checked & "', "
            strChildUpDate += " AlertText = '" & s3GBCode.CheckString(txtAlertText.Text) & "', bUNIQUE = '" & chUnique.Checked & "', bNOREPLENISH = '" & chReplen.Checked & "', "
            ' The default dispatch id comes from cbDefPost.SelectedItem; QuoteText turns a missing
            ' selection into an empty name.
            strChildUpDate += " iPostType = " & s3GBCode.GetID("SYSDISPATCHTYPES", "AGDISPATCHTYPES", "SNAME = '" & QuoteText(cbDefPost.SelectedItem) & "'", myDad) & ", BPOSTALITEM = '" & chPost.Checked & "', "
            ' Rounding settings are saved on every save; iLISTPRICEOPT and iLISTPRICEAFFECT are
            ' written only by UpdateListPriceOpts.
            strChildUpDate += " iLISTPRICERND = '" & chkboxListOptRound.Checked.ToString & "',iLISTPRICERNDOPT=" & rgListRound.SelectedIndex.ToString
            strChildUpDate += " , SYSSTOCKCOLLSETFREQ = " & collFreqID
            strChildUpDate += " WHERE SSTOCKID = " & stockID & ";"

            ' Categories are replaced the same way as postal rows: delete all for the item, then
            ' one INSERT per id in stockCatColl.
            strChildUpDate += " DELETE FROM agSTOCKAVAILABILITY WHERE STOCKID = " & stockID & ";"
            ' Re-reads the ticked category checkboxes into stockCatColl so the inserts match the
            ' screen.
            getTypeBox(stockID)

            For i = 1 To stockCatColl.Count
                strChildUpDate += " INSERT INTO agSTOCKAVAILABILITY (SYSSTOCKAVAILABILITY, STOCKID, STOCKTYPE) VALUES (" & _
                     s3GBCode.GetNewSeed(myDad) & ", " & stockID & ", " & stockCatColl.Item(i) & "); "
            Next

            ' The description update, category rows and postal rows go to the server as one
            ' command text, run by a single ExecuteScalar.
            cmCommand.CommandText = strChildUpDate & strSQL

            Try
                ' If the batch throws, a generic message is shown and the list-price save and
                ' refresh calls are skipped.
                cmCommand.ExecuteScalar()
                ' List-price options are a separate update, run only after the main batch
                ' succeeds.
                If bListPriceOptsChg = True Then
                    UpdateListPriceOpts(stockID.ToString)
                End If
                frmStock.frmRanges.uniqueStock(currStockID)
                frmStock.updateMade()
                frmStock.getRecord(stockID)

                frmStock.frmRanges.popCustLimitGrid(stockID, 0)

            Catch e As Exception
                s3GBCode.cMsgBoxOK("OK", "Error saving stock detail changes", "Update Error", True, True)
            End Try

            ' Cleared whether or not the save succeeded.
            bUpdateMade = False
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes for SQL literals, e.g. O'Neil becomes O''Neil; appending "" turns
    ''' Nothing into an empty string.
    ''' </summary>
    Private Function QuoteText(ByVal value As Object) As String
        Return Replace(CStr(value) & "", "'", "''")
    End Function

    ''' <summary>
    ''' Saves the list-price type and affect options, then keeps, clears or rewrites the item's
    ''' product rows depending on the options and on whether the grid was edited. Both dirty flags
    ''' are cleared at the end.
    ''' </summary>
    Private Sub UpdateListPriceOpts(ByVal sStockID As String)
        Dim s As String = ""
        Dim myOleDbCommand As New OleDbCommand

        myOleDbCommand.Connection = myDad.myOleConnection
        ' Radio-group indexes are stored as the option values, matching how updatePage reads them
        ' back.
        s = "UPDATE s3STOCKDESCRIPTION SET iLISTPRICEOPT=" & rgListType.SelectedIndex.ToString & ","
        s += "iLISTPRICEAFFECT=" & rgListOpt.SelectedIndex.ToString
        s += " WHERE sSTOCKID=" & sStockID

        myOleDbCommand.CommandText = s
        myOleDbCommand.ExecuteScalar()

        ' Without grid edits, product rows are deleted when the type index is 1 or the affect
        ' index is not 2. They survive only when the type is not 1 and affect is 2, e.g. type 0
        ' with affect 0 deletes, while type 2 with affect 2 keeps.
        If rgListType.SelectedIndex = 1 Or Not rgListOpt.SelectedIndex = 2 Then
            If Not bListPriceProdsChg Then
                'reset
                s = "DELETE FROM agSTOCKLISTPRICEPRODOPTS WHERE iSTOCKID=" & sStockID
                myOleDbCommand.CommandText = s
                myOleDbCommand.ExecuteScalar()
            End If
        End If
        ' After grid edits, all rows are deleted and re-inserted from the grid, keeping each row's
        ' ID so existing keys are reused.
        If bListPriceProdsChg Then
            'reset
            s = "DELETE FROM agSTOCKLISTPRICEPRODOPTS WHERE iSTOCKID=" & sStockID
            myOleDbCommand.CommandText = s
            myOleDbCommand.ExecuteScalar()

            Dim i As Integer = 0
            ' Grid row handles 0 to RowCount - 1 are the visible data rows.
            For i = 0 To gvListProds.RowCount - 1
                s = "INSERT INTO agSTOCKLISTPRICEPRODOPTS (SYSSTOCKLISTPRICEPRODOPTS,iSTOCKID,iPRODTYPEID) VALUES ("
                s += gvListProds.GetRowCellValue(i, "ID").ToString & ","
                s += sStockID & ","
                s += gvListProds.GetRowCellValue(i, "PRODID").ToString & ")"
                myOleDbCommand.CommandText = s
                myOleDbCommand.ExecuteScalar()
            Next
        End If
        bListPriceProdsChg = False
        bListPriceOptsChg = False
    End Sub

    ''' <summary>
    ''' Pressing Enter in the long description or alert text raises the update prompt.
    ''' </summary>
    Private Sub txtBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLDesc.KeyDown, txtAlertText.KeyDown
        If e.KeyCode = Keys.Enter And bUpdate = True Then
            frmStock.updatePrompt(bUpdate, "details")
        End If
    End Sub

    ''' <summary>
    ''' When a transaction row is expanded, its first detail view hides its key column and gets the
    ''' quantity colouring.
    ''' </summary>
    Private Sub grdViewStockTrans_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles grdViewStockTrans.MasterRowExpanded
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender.GetDetailView(e.RowHandle, 0), DevExpress.XtraGrid.Views.Grid.GridView)
        View.Columns("sysSTOCKTRANSACTION").Visible = False
        AddHandler View.RowCellStyle, AddressOf grdViewQTY_RowCellStyle
    End Sub

    ''' <summary>
    ''' Colours the before and after pairs of current, allocated and ordered quantities so each pair
    ''' reads as a band.
    ''' </summary>
    Private Sub grdViewQTY_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)

        ' Negative handles belong to special rows such as group rows, which are left unstyled.
        If e.RowHandle >= 0 Then
            If e.Column.FieldName = "CurrQtyBefore" Or e.Column.FieldName = "CurrQtyAfter" Then
                e.Appearance.BackColor = Color.LightBlue
            ElseIf e.Column.FieldName = "AllocQtyBefore" Or e.Column.FieldName = "AllocQtyAfter" Then
                e.Appearance.BackColor = Color.LightSeaGreen
            ElseIf e.Column.FieldName = "OrdQtyBefore" Or e.Column.FieldName = "OrdQtyAfter" Then
                e.Appearance.BackColor = Color.LightGray
                e.Appearance.ForeColor = Color.Black
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colours a whole transaction row by the change in current quantity.
    ''' </summary>
    Private Sub GridViewTrans_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles grdViewStockTrans.RowCellStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim val1 As Integer
        Dim val2 As Integer

        If e.RowHandle >= 0 Then
            ' Display text is read and passed through FixNullInt, so a blank cell takes part in
            ' the comparison as FixNullInt's result.
            val1 = CInt(s3GBCode.FixNullInt(View.GetRowCellDisplayText(e.RowHandle, View.Columns("CurrQtyBefore"))))
            val2 = CInt(s3GBCode.FixNullInt(View.GetRowCellDisplayText(e.RowHandle, View.Columns("CurrQtyAfter"))))
            ' A rise gives green, a drop gives coral, no change gives yellow, e.g. 5 before and 8
            ' after gives green.
            If val1 < val2 Then
                e.Appearance.BackColor = Color.LightGreen
            ElseIf val1 > val2 Then
                e.Appearance.BackColor = Color.Coral
            ElseIf val1 = val2 Then
                e.Appearance.BackColor = Color.LightYellow
                e.Appearance.ForeColor = Color.Black
            End If
        End If

    End Sub

    ''' <summary>
    ''' Creates a new stock item from the code typed in the parent's new-item box. It validates the
    ''' code, categories and type and asks for confirmation. It then inserts the description,
    ''' structure, master, BOM and category rows and loads the new record.
    ''' </summary>
    Sub newItem()
        If Not Trim(CStr(frmStock.rbTxtNewItem.EditValue)) = "" Then
            Dim newStockID As Long
            Dim newStockDescID As Long
            Dim sSQL As String = ""


            ' The code must not already exist in s3STOCKDESCRIPTION.
            If CheckCodeExists(CStr(frmStock.rbTxtNewItem.EditValue)) = False Then

                ' blankPage keeps the chosen stock type because the new-item code is not blank, so
                ' the type check below still sees it.
                blankPage()
                ' Reads the ticked category checkboxes into stockCatColl before the category
                ' check.
                getTypeBox()

                If stockCatColl.Count = 0 Then
                    s3GBCode.cMsgBoxOK("Ok", "You must select the category of the stock item.", "Error", False, False)
                    Exit Sub
                End If


                If cbStockType.Text = "" Then
                    s3GBCode.cMsgBoxOK("Ok", "You must select the stock item type.", "Error", False, False)
                    Exit Sub
                End If


                ' Proceeds only when cMsgBox returns 1 for the Yes/No question.
                If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Add New Code '" + frmStock.rbTxtNewItem.EditValue + "'?", "Confirm New Code", False, False) = 1 Then

                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                    Dim myOleDbCommand As New OleDbCommand
                    ' The new key serves as the master SYSID and is passed on to the description,
                    ' structure, BOM and category inserts.
                    Dim newStockCode As Long = s3GBCode.GetNewSeed(myDad)
                    Dim sStockCode As String = newStockCode.ToString

                    Dim UID As Long = myDad.UserId
                    Dim sDate As String = Format(Now(), "MM/dd/yyyy")
                    Dim sTime As String = Format(Now(), "HH:mm:ss")

                    sSQL = "INSERT INTO s3STOCKMASTER (SYSID,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD,sC1,sC2,sC3,sC4,sC5,sC6,sC7,sC8) VALUES ("
                    ' ADDDESCRIPTION and ADDStructure run while this string is built, so their
                    ' rows are inserted before the master row and their returned keys fill
                    ' sDESCRIPTION and sSTRUCTURE.
                    sSQL += newStockCode.ToString & "," _
                        & ADDDESCRIPTION(newStockCode, CStr(frmStock.rbTxtNewItem.EditValue), "new item", "new item").ToString & "," _
                        & frmStock.frmStructure.ADDStructure(newStockCode, 0, 0, 0).ToString & ",1,1,1,1,1,1,'" _
                        & UID.ToString & "','" & sDate & "','" & sTime & "','" & UID.ToString & "','" & sDate & "','" & sTime & "','False','False','False','False','False','False','False','False')"

                    myOleDbCommand.Connection = myDad.myOleConnection
                    myOleDbCommand.CommandText = sSQL
                    Try
                        myOleDbCommand.ExecuteScalar()
                        frmStock.recordID = newStockCode

                        ' The BOM is added only after the master insert succeeds, using the new
                        ' key for both arguments.
                        frmStock.frmBOM.ADDBOM(newStockCode, newStockCode)

                        frmStock.bNewItem = False

                        ' Writes one agSTOCKAVAILABILITY row per category gathered by getTypeBox
                        ' above.
                        addStockType(newStockCode)

                        frmStock.getRecord(newStockCode)

                        s3GBCode.cMsgBoxOK("Ok", "The New Code '" + frmStock.rbTxtNewItem.EditValue + "' was added.", "Success", False, False)
                        frmStock.rbTxtNewItem.EditValue = ""
                        frmStock.brBtnNewItemCancel.PerformClick()
                        frmStock.getScreenStatus(newStockCode)
                        System.Windows.Forms.Cursor.Current = Cursors.Default

                    Catch e As Exception
                        MsgBox(e.ToString)
                    End Try

                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "The New Item Code you are trying to Add already Exists.", "Error", False, False)

            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "You must enter a New Stock Item Code.", "Error", False, False)

        End If


    End Sub

    ''' <summary>
    ''' Inserts one category row per id in stockCatColl as a single batch; any database error is
    ''' swallowed.
    ''' </summary>
    Sub addStockType(ByVal stockID As Integer)
        Dim i As Integer = 0
        Dim myOleDbCommand As New OleDbCommand
        Dim sSQL As String = ""

        myOleDbCommand.Connection = myDad.myOleConnection
        For i = 1 To stockCatColl.Count
            sSQL += " INSERT INTO agSTOCKAVAILABILITY (SYSSTOCKAVAILABILITY, STOCKID, STOCKTYPE) VALUES (" & _
                s3GBCode.GetNewSeed(myDad) & ", " & stockID & ", " & stockCatColl.Item(i) & "); "
        Next

        myOleDbCommand.CommandText = sSQL

        Try
            myOleDbCommand.ExecuteScalar()
        Catch e As Exception

        End Try
    End Sub

    ''' <summary>
    ''' True when another description already uses myCode. Passing stockID leaves that item out, so
    ''' checking an item's own current code returns False.
    ''' </summary>
    Function CheckCodeExists(ByVal myCode As String, Optional ByVal stockID As Integer = 0) As Boolean
        Dim rec3 As New ADODB.Recordset
        Dim sSQL As String = ""

        CheckCodeExists = False

        sSQL = "SELECT * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(myCode, "'", "''") & "'"
        If stockID > 0 Then sSQL = sSQL & " AND SSTOCKID <> " & stockID
        rec3.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        ' RecordCount is reliable here because the recordset opens with a keyset cursor.
        If rec3.RecordCount > 0 Then CheckCodeExists = True
        rec3.Close()

    End Function

    ''' <summary>
    ''' Clears the page for a new item with bUpdate held False, so none of the resets raise the
    ''' update prompt. The stock type is kept when a new-item code has been typed.
    ''' </summary>
    Sub blankPage()
        bUpdate = False
        txtTitle.Text = ""
        frmStock.txtStockCode.Text = frmStock.rbTxtNewItem.EditValue
        frmStock.txtSDesc.Text = ""
        txtLDesc.Text = ""
        txtAlertText.Text = ""
        If Trim(CStr(frmStock.rbTxtNewItem.EditValue)) = "" Then cbStockType.Text = ""
        cbSubType.Text = ""
        chMadeIn.Checked = False
        chAvail.Checked = False
        chTagged.Checked = False
        chPub.Checked = False
        chExpiry.Checked = False
        chActive.Checked = False
        chAlert.Checked = False
        chUnique.Checked = False
        chReplen.Checked = False
        chPost.Checked = False
        dtAct.EditValue = ""
        dtAct.Enabled = False

        dtExp.EditValue = ""
        dtExp.Enabled = False

        Dim transTable As New DataTable
        grdStockTrans.DataSource = transTable

        bUpdate = True
    End Sub

    ''' <summary>
    ''' Sets Enabled to bEnabled on the detail controls and on the parent's code, short description
    ''' and update button; the default True enables them.
    ''' </summary>
    Sub disAbleControls(Optional ByVal bEnabled As Boolean = True)
        txtTitle.Enabled = bEnabled
        txtLDesc.Enabled = bEnabled
        cbSubType.Enabled = bEnabled
        chMadeIn.Enabled = bEnabled
        chAvail.Enabled = bEnabled
        chTagged.Enabled = bEnabled
        chPub.Enabled = bEnabled
        chExpiry.Enabled = bEnabled
        chActive.Enabled = bEnabled
        chAlert.Enabled = bEnabled
        chUnique.Enabled = bEnabled
        chReplen.Enabled = bEnabled
        chPost.Enabled = bEnabled
        frmStock.txtSDesc.Enabled = bEnabled
        frmStock.txtStockCode.Enabled = bEnabled
        frmStock.btnUpdate.Enabled = bEnabled
    End Sub


    Function checkStockCat() As Integer

    End Function

    ''' <summary>
    ''' Inserts a description row and returns its new key. It takes the stock type from
    ''' cbStockType's text and starts every flag at 0. The long and short descriptions go in as
    ''' parameters; on failure the error is shown and the key is still returned.
    ''' </summary>
    Function ADDDESCRIPTION(ByVal MainCode As Long, ByVal sOURCODE As String, ByVal ShortDesc As String, ByVal LongDesc As String) As Long
        Dim myOleDbCommand As New OleDbCommand
        Dim strSQL As String
        Dim sStockDescCode As String = s3GBCode.GetNewSeed(myDad).ToString


        strSQL = "INSERT INTO s3STOCKDESCRIPTION (SYSID,sDESCRIPTION,sSHORTDESC,sSTockType,sOURCODE,sSTOCKID,sINGUIDE,sMADEIN,sTAGGED,sPUBLISH,sSOLDBY) VALUES ("
        ' The two ? placeholders are positional: the first parameter added fills sDESCRIPTION, the
        ' second sSHORTDESC, so the AddWithValue order below must match.
        strSQL += sStockDescCode.ToString & ",?,?," _
                & s3GBCode.GetID("SYSID", "s3STOCKTYPES", "sTYPEDESC = '" & QuoteText(cbStockType.Text) & "'", myDad) & ",'" _
                & s3GBCode.CheckString(sOURCODE) & "'," _
                & MainCode.ToString & ",0,0,0,0,'E')"

        myOleDbCommand.Connection = myDad.myOleConnection
        myOleDbCommand.CommandText = strSQL
        myOleDbCommand.Parameters.AddWithValue("?", LongDesc & "")
        myOleDbCommand.Parameters.AddWithValue("?", ShortDesc & "")

        Try
            myOleDbCommand.ExecuteScalar()
        Catch e As Exception
            MsgBox(e.ToString)
        End Try

        Return CLng(sStockDescCode)
    End Function

    ''' <summary>
    ''' Returns the first SYSID in sTableName where sFieldName equals sFieldText. With no match,
    ''' ExecuteScalar gives Nothing, ToString throws, the error is swallowed and the result is 0.
    ''' </summary>
    Function GetSYSIDfromTEXT(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        Dim myReturn As Long
        Dim myOleDbCommand As OleDbCommand

        myOleDbCommand = New OleDbCommand("SELECT TOP 1 SYSID FROM " & sTableName & " where " & sFieldName & "=?", myDad.myOleConnection)
        myOleDbCommand.Parameters.AddWithValue("?", sFieldText & "")

        Try
            myReturn = CLng(myOleDbCommand.ExecuteScalar().ToString)
        Catch e As Exception
            Exit Try
        End Try

        GetSYSIDfromTEXT = myReturn

    End Function


    Private Sub cbStockType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbSubType.KeyPress, cbDefPost.KeyPress, cbCollFreq.KeyPress, cbStockType.KeyPress
    End Sub

    ''' <summary>
    ''' Any selection change in the detail combos raises the update prompt once loading is done.
    ''' </summary>
    Private Sub combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSubType.SelectedIndexChanged, cbDefPost.SelectedIndexChanged, cbCollFreq.SelectedIndexChanged, cbStockType.SelectedIndexChanged
        If bUpdate = True Then frmStock.updatePrompt(True, "details")
    End Sub

    ''' <summary>
    ''' When the user toggles a category box, stockCatColl is rebuilt from all the boxes. The prompt
    ''' is skipped while the parent is creating a new item.
    ''' </summary>
    Private Sub stockCat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not bLoading Then
            getTypeBox()
            If bUpdate = True And frmStock.bNewItem = False Then frmStock.updatePrompt(True, "details")
        End If
    End Sub

    ''' <summary>
    ''' Ticks each category checkbox when its SYSID is a key in stockCatColl, with bLoading set so
    ''' the toggles do not feed back into getTypeBox.
    ''' </summary>
    Sub selectTypeBox(ByVal stockID As Integer, Optional ByVal chBoxName As String = "")
        Dim rec2 As New ADODB.Recordset
        bLoading = True

        rec2.ActiveConnection = myDad.myConnection
        rec2.Open("SELECT * FROM S3ORDERTYPELEVEL1 ORDER BY LDESC")
        If Not rec2.EOF Then
            rec2.MoveFirst()

            Do
                Dim chBox As New DevExpress.XtraEditors.CheckEdit

                ' Finds the box by the "ch" plus LDESC name made in popControls; a category added
                ' since then has no box here.
                chBox = scPnl1.Controls.Item("ch" & rec2.Fields("LDESC").Value)

                chBox.Checked = stockCatColl.Contains(rec2.Fields("SYSID").Value)

                rec2.MoveNext()
            Loop Until rec2.EOF
        End If

        rec2.Close()

        bLoading = False
    End Sub

    ''' <summary>
    ''' The reverse of selectTypeBox: clears stockCatColl and adds the SYSID of every ticked
    ''' category checkbox, in LDESC order.
    ''' </summary>
    Sub getTypeBox(Optional ByVal stockID As Integer = 0)
        Dim rec2 As New ADODB.Recordset
        stockCatColl.Clear()
        rec2.ActiveConnection = myDad.myConnection
        rec2.Open("SELECT * FROM S3ORDERTYPELEVEL1 ORDER BY LDESC")
        If Not rec2.EOF Then
            rec2.MoveFirst()

            Do
                Dim chBox As New DevExpress.XtraEditors.CheckEdit
                chBox = scPnl1.Controls.Item("ch" & rec2.Fields("LDESC").Value)
                If chBox.CheckState = CheckState.Checked Then
                    stockCatColl.Add(rec2.Fields("SYSID").Value, rec2.Fields("SYSID").Value)
                End If
                rec2.MoveNext()
            Loop Until rec2.EOF
        End If

        rec2.Close()

    End Sub

    ''' <summary>
    ''' Creates a stock item from one product row in MyRec. It adds the description, stock type and
    ''' publish flag, the structure with the unit dimensions, a default material, and the master row
    ''' with colours and range. It then imports the product's parts as a BOM from an external Jet
    ''' database. Each step catches its own error and continues, so a failed lookup leaves 0 in its
    ''' variable for later steps.
    ''' </summary>
    Sub ImportItem(ByRef MyRec As ADODB.Recordset)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim newStockCode As String = s3GBCode.GetNewSeed(myDad).ToString

        Dim StockDescCode As Long
        Dim ImageCode As Long
        Dim sMYSQL As String = ""
        Dim MyRec2 As ADODB.Recordset
        Dim MyConn2 As ADODB.Connection
        Dim myOleDbCmd As New OleDbCommand
        Dim user As Long = myDad.UserId
        Dim MyString As String
        Dim MyDataStr As String
        Dim date1 As String
        Dim time1 As String
        Dim MATTYPE As Long

        myOleDbCmd = New OleDbCommand

        date1 = Format(Now(), "MM/dd/yyyy")
        time1 = Format(Now(), "HH:mm:ss")
        ' The product name becomes the stock code, and the product description fills both the long
        ' and short descriptions.
        StockDescCode = ADDDESCRIPTION(newStockCode, MyRec.Fields("PRODUCTNAME").Value.ToString _
         , MyRec.Fields("PRODUCTDESC").Value.ToString, MyRec.Fields("PRODUCTDESC").Value.ToString)

        ' The default main type code comes from s3ZCONST and is then mapped to a stock type SYSID
        ' by sTYPECODE.
        sMYSQL = "SELECT iVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_MAINTYPE'"
        myOleDbCmd.CommandText = sMYSQL
        myOleDbCmd.Connection = myDad.myOleConnection
        Dim iStockMainType As Long
        Try
            iStockMainType = myOleDbCmd.ExecuteScalar()
        Catch e As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
        End Try

        sMYSQL = "SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE=" & iStockMainType.ToString
        myOleDbCmd.CommandText = sMYSQL
        Dim iStockTypeSYSID As Long
        Try
            iStockTypeSYSID = myOleDbCmd.ExecuteScalar()
        Catch e As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
        End Try

        Dim bPublish As Boolean = False
        Try
            ' The publish flag also decides how ImportBom treats the parts below.
            bPublish = s3GBCode.GetBool("bVAL", "s3ZCONST", "NAME='DRAW_POWER_PUBLISH'", myDad)
        Catch e As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the stock description", "Error", False, False)
        End Try

        sMYSQL = "UPDATE s3STOCKDESCRIPTION SET sMADEIN='True', sTAGGED='True', sSTOCKTYPE=" & iStockTypeSYSID.ToString & ", sPUBLISH='" & bPublish.ToString & "'  WHERE SYSID=" & StockDescCode.ToString

        myOleDbCmd.CommandText = sMYSQL
        Try
            myOleDbCmd.ExecuteNonQuery()

        Catch e As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error inserting the stock description", "Error", False, False)
        End Try
        ' The structure row takes the unit width, height and depth; its returned key feeds the
        ' master row and the groove and material update.
        ImageCode = frmStock.frmStructure.ADDStructure(newStockCode, _
                 MyRec.Fields("UNITWIDTH").Value, _
                 MyRec.Fields("UNITHEIGHT").Value, _
                 MyRec.Fields("UNITDEPTH").Value)

        sMYSQL = "SELECT SYSID FROM s3MATERIALTYPE WHERE sDEFTYPE ='True'"


        myOleDbCmd.CommandText = sMYSQL

        myOleDbCmd.Connection = myDad.myOleConnection

        Try
            MATTYPE = myOleDbCmd.ExecuteScalar()
        Catch e As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error inserting the material type", "Error", False, False)
        End Try


        ' All twelve groove offsets are zeroed and the default material type is set on the new
        ' structure.
        sMYSQL = "UPDATE s3STOCKSTRUCTURE SET sGROOVE1X=0, sGROOVE2X=0,sGROOVE3X=0,sGROOVE4X=0,sGROOVE1Y=0,sGROOVE2Y=0,sGROOVE3Y=0,sGROOVE4Y=0,sGROOVE1Z=0,SGROOVE2Z=0,sGROOVE3Z=0,sGROOVE4Z=0,sMATERIALTYPE=" & MATTYPE.ToString & " WHERE SYSID=" & ImageCode.ToString
        myOleDbCmd.CommandText = sMYSQL
        myOleDbCmd.Connection = myDad.myOleConnection

        Try
            myOleDbCmd.ExecuteNonQuery()
        Catch e As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error inserting the stock structure", "Error", False, False)
        End Try


        ' Colours and range rows are created while this string is built, so they exist before the
        ' master row that references them.
        MyDataStr = "INSERT INTO s3STOCKMASTER (SYSID,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD) VALUES (" & _
           newStockCode.ToString & "," & _
           StockDescCode.ToString & "," & _
           ImageCode.ToString & "," & _
           frmStock.frmColours.ADDCOLOURS(newStockCode).ToString & ",1," & _
           frmStock.frmRanges.ADDRANGE(newStockCode, s3GBCode.cnstDefCustCode) & ",1,1,1,'" & user.ToString & "','" & _
           date1.ToString & "','" & _
           time1.ToString & "','" & _
           user.ToString & "','" & _
           date1.ToString & "','" & _
           time1.ToString & "')"

        myOleDbCmd.Connection = myDad.myOleConnection
        myOleDbCmd.CommandText = MyDataStr

        Try
            myOleDbCmd.ExecuteScalar()
        Catch e As Exception
            MsgBox(e.ToString)
        End Try


        ' The external database path is the directory and data-file name from the linked program's
        ' row in s3PROGRAMLINKS, joined without a separator.
        MyString = frmStock.GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
        MyString = MyString + frmStock.GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")

        MyConn2 = New ADODB.Connection
        MyRec2 = New ADODB.Recordset

        ' Opened through the Jet OLE DB provider for this import only, and closed afterwards.
        Dim dbStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & MyString & "'"

        MyConn2.Open(dbStr)

        sMYSQL = "SELECT * FROM PARTS WHERE PRODUCTID =" & MyRec.Fields("PRODUCTID").Value.ToString

        Try
            MyRec2.Open(sMYSQL, MyConn2, ADODB.CursorTypeEnum.adOpenKeyset)
            Try
                ' MoveFirst on an empty result throws, which is reported as the product not
                ' existing and skips the BOM import.
                MyRec2.MoveFirst()
                frmStock.frmBOM.ImportBom(MyRec2, newStockCode, bPublish)
            Catch e As Exception
                s3GBCode.cMsgBoxOK("Ok", "Product does not exist!", "Error in import", False, False)
            End Try
        Catch ex As Exception
            MsgBox("Error " + ex.ToString, MsgBoxStyle.Critical)
        Finally
            If MyRec2.State <> ADODB.ObjectStateEnum.adStateClosed Then MyRec2.Close()
        End Try
        MyConn2.Close()

        ' Keeps the new key; the image import and record reload below use the same key.
        iStockSYSCODE = newStockCode
        frmStock.frmStructure.ImportImage(newStockCode, frmStock.rbTxtNewItem.EditValue)

        frmStock.getRecord(newStockCode)
        frmStock.setScreenStatus("all", frmStock.recordID, True)

        System.Windows.Forms.Cursor.Current = Cursors.Default

        s3GBCode.cMsgBoxOK("Ok", frmStock.rbTxtDPower.EditValue + " was added.", "Success", False, False)
        frmStock.rbTxtNewItem.EditValue = ""
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Copies the current item's description row (frmStock.recordID) into a new row with INSERT ...
    ''' SELECT and returns the new key. The description and short description are set to myDesc, and
    ''' the code to myNewCode.
    ''' </summary>
    Function CopyDesc(ByVal myCopyStockID As String, ByVal myNewCode As String, ByVal myDesc As String) As String

        Dim sStockDescCode As String = s3GBCode.GetNewSeed(myDad).ToString
        Dim strSQL As String = ""
        Dim myOleDbCommand As New OleDbCommand

        myOleDbCommand.Connection = myDad.myOleConnection

        Dim sProdType As String = "sSTOCKTYPE"
        ' The product type is copied from the source row unless the bulk-copy replace option is
        ' checked with a non-zero Tag, in which case the Tag is used as a literal, e.g. Tag 42
        ' selects 42 instead of sSTOCKTYPE.
        If frmStock.rbChkRepProdBulkCopy.EditValue = frmStock.repForBulkCopyReplaceProdType.ValueChecked Then
            If frmStock.rbChkRepProdBulkCopy.Tag <> 0 Then
                sProdType = frmStock.rbChkRepProdBulkCopy.Tag.ToString
            End If
        End If

        ' There is no column list, so the select list must line up with the table's physical
        ' column order.
        strSQL = "INSERT INTO s3STOCKDESCRIPTION SELECT "
        strSQL += "?,"
        strSQL += "?,"
        strSQL += sProdType & ","
        strSQL += "?,"
        strSQL += myCopyStockID & ","
        strSQL += sStockDescCode & ","
        strSQL += "sINGUIDE,"
        strSQL += "sMADEIN,"
        strSQL += "sTAGGED,"
        strSQL += "sPUBLISH,"
        strSQL += "sSOLDBY, "

        strSQL += "SYSSTOCKSUBTYPES, "
        strSQL += "SYSSTOCKCOLLSETFREQ, "
        strSQL += "sEXPIRYDATE, "
        strSQL += "sUSEEXPIRY, "
        strSQL += "sACTIVATEDATE, "
        strSQL += "sUSEACT, "
        strSQL += "enableAlert, "
        strSQL += "AlertText, "
        strSQL += "bUnique, "
        strSQL += "bNoReplenish, "
        strSQL += "iPostType, "
        strSQL += "bPostalItem, "
        strSQL += "iLISTPRICEOPT, "
        strSQL += "iLISTPRICEAFFECT, "
        strSQL += "iLISTPRICERND, "
        strSQL += "iLISTPRICERNDOPT "

        strSQL += "FROM s3STOCKDESCRIPTION WHERE sSTOCKID=" & frmStock.recordID.ToString

        myOleDbCommand.CommandText = strSQL
        ' The three ? are filled in order: myDesc, myDesc, then myNewCode.
        myOleDbCommand.Parameters.AddWithValue("?", myDesc & "")
        myOleDbCommand.Parameters.AddWithValue("?", myDesc & "")
        myOleDbCommand.Parameters.AddWithValue("?", myNewCode & "")

        myOleDbCommand.ExecuteScalar()

        Return sStockDescCode
    End Function

    ''' <summary>
    ''' Raises the prompt when the alert is ticked with non-blank text, or when it is unticked.
    ''' Ticking it with blank text raises nothing.
    ''' </summary>
    Private Sub chAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAlert.CheckedChanged
        If bUpdate = True Then
            If Not Trim(txtAlertText.Text) = "" And chAlert.CheckState = CheckState.Checked Then
                frmStock.updatePrompt(True, "details")
            ElseIf chAlert.CheckState = CheckState.Unchecked Then
                frmStock.updatePrompt(True, "details")
            End If
        End If
    End Sub



    ''' <summary>
    ''' The flag is set on Click and not on SelectedIndexChanged, so values set from code in
    ''' updatePage never mark the options as changed.
    ''' </summary>
    Private Sub rgListType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgListType.Click
        bListPriceOptsChg = True
    End Sub

    ''' <summary>
    ''' Index 0 turns the list-price options off: the affect group is disabled and reset to 0, and
    ''' the product and rounding panels are disabled.
    ''' </summary>
    Private Sub rgListType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgListType.SelectedIndexChanged
        If rgListType.SelectedIndex = 0 Then
            rgListOpt.Enabled = False
            pListOpts.Enabled = False
            ' This reset fires rgListOpt_SelectedIndexChanged, which also disables the product
            ' panel.
            rgListOpt.SelectedIndex = 0
            pListRoundOpts.Enabled = False
        Else
            rgListOpt.Enabled = True
            pListRoundOpts.Enabled = True
            ' For any other type, the product panel is enabled only when affect index 2 is already
            ' selected.
            If rgListOpt.SelectedIndex = 2 Then
                pListOpts.Enabled = True
            End If
        End If
        If bUpdate = True Then frmStock.updatePrompt(bUpdate, "details")
    End Sub

    Private Sub rgListOpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgListOpt.Click
        bListPriceOptsChg = True
    End Sub

    ''' <summary>
    ''' The product-type panel is enabled only for affect index 2, the case in which
    ''' UpdateListPriceOpts keeps product rows.
    ''' </summary>
    Private Sub rgListOpt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgListOpt.SelectedIndexChanged
        If rgListOpt.SelectedIndex = 2 Then
            pListOpts.Enabled = True
        Else
            pListOpts.Enabled = False
        End If
        If bUpdate = True Then frmStock.updatePrompt(bUpdate, "details")
    End Sub

    ''' <summary>
    ''' Adds the typed product type to the list-price grid. The text must exactly match a combo
    ''' entry and must not already be in the grid. The new row gets a fresh ID and the type's SYSID,
    ''' and both dirty flags are set so the save rewrites the rows.
    ''' </summary>
    Private Sub btnAddProdType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProdType.Click
        Dim i As Integer = 0
        Dim n As Long
        If cboxProdType.Properties.Items.Contains(cboxProdType.Text) Then
            If CheckListProdTypeAdded(cboxProdType.Text) = False Then

                bListPriceProdsChg = True
                bListPriceOptsChg = True

                'add the item to the grid
                gvListProds.AddNewRow()
                gvListProds.RefreshData()

                ' After RefreshData the new row is the last one, at RowCount - 1.
                i = gvListProds.RowCount - 1

                n = s3GBCode.GetNewSeed(myDad)
                gvListProds.SetRowCellValue(i, "ID", n.ToString)

                n = s3GBCode.GetID("SYSID", "s3STOCKTYPES", "sTYPEDESC='" & s3GBCode.CheckString(cboxProdType.Text) & "'", myDad)
                gvListProds.SetRowCellValue(i, "PRODID", n.ToString)

                gvListProds.SetRowCellValue(i, "Prod Type", cboxProdType.Text)
                gvListProds.FocusedRowHandle = i
                cboxProdType.Text = ""
                If bUpdate = True Then frmStock.updatePrompt(bUpdate, "details")
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when any grid row's "Prod Type" text equals sProdType; the comparison is by name, not
    ''' id.
    ''' </summary>
    Private Function CheckListProdTypeAdded(ByVal sProdType As String) As Boolean
        CheckListProdTypeAdded = False
        Dim i As Integer = 0
        For i = 0 To gvListProds.RowCount - 1
            If gvListProds.GetRowCellValue(i, "Prod Type") = sProdType Then
                CheckListProdTypeAdded = True
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Removes the focused product row, if any, and marks the grid and options dirty so the save
    ''' rewrites the remaining rows.
    ''' </summary>
    Private Sub btnDelProdType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelProdType.Click
        If Me.gvListProds.FocusedRowHandle >= 0 Then
            bListPriceProdsChg = True
            bListPriceOptsChg = True
            Me.gvListProds.DeleteRow(Me.gvListProds.FocusedRowHandle)
            If bUpdate = True Then frmStock.updatePrompt(bUpdate, "details")
        End If
    End Sub

    Private Sub chkboxListOptRound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxListOptRound.CheckedChanged

    End Sub

    ''' <summary>
    ''' Rounding choices need no dirty flag, since saveChanges writes them on every save; clicking
    ''' only raises the prompt.
    ''' </summary>
    Private Sub chkboxListOptRound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxListOptRound.Click
        If bUpdate = True Then frmStock.updatePrompt(bUpdate, "details")
    End Sub

    Private Sub rgListRound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgListRound.Click
        If bUpdate = True Then frmStock.updatePrompt(bUpdate, "details")
    End Sub

    Private Sub rgListRound_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgListRound.SelectedIndexChanged

    End Sub

#Region "CONTROLS Help Code"
    'Help Code
    Sub help()
    End Sub

    ''' <summary>
    ''' Shows help for the hovered control, titled with its Text. A control with no Text property or
    ''' an empty one gets "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As String

        Try
            s = sender.text
        Catch ex As Exception
            s = "Help"
        End Try

        If s = "" Then s = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, s, sender)
    End Sub

    ''' <summary>
    ''' Recursively walks every nested control and attaches DoHelp to each one's MouseHover,
    ''' containers included.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim MyFormControl As Control
        For Each MyFormControl In ParentCont.Controls
            If MyFormControl.Controls.Count > 0 Then
                ItterateControls(MyFormControl)
            End If
            Try
                AddHandler MyFormControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Help handlers are wired once, when the form loads.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
#End Region


    Private Sub dtExp_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtExp.EditValueChanged

    End Sub

End Class
