' Manages the service-item part of a sales order form: it loads one schedule appointment into the
' scheduling controls, looks up service stock codes, adds and removes service items on the order,
' and refreshes the item grid. A code typed into txtServiceItem is searched on Return or on the
' edit button. A single match fills the entry fields directly, while several matches open a search
' grid whose double-clicked row fills the same fields. The hidden labels lblSERVICESTOCKID,
' lblSERVICERANGEID and lblSERVICEITEMTYPEID carry the chosen item from the search to
' btnAddServiceItem_Click, with "0" meaning nothing is chosen. Adding and removing an item can
' also move the order's net value on agORDERPRICE, then copy the items into the current revision
' and reload or trim the grid. mySplitPos holds the splitter position saved when the search panel
' opens and restored when it closes.
Imports ADODB

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "  General Procedures  "
    ''' <summary>
    ''' Reads the schedule row whose key is mySchedAppID into the scheduling controls. It then locks
    ''' the start date and time controls when the appointment has already begun, so only future
    ''' start times stay editable.
    ''' </summary>
    Private Sub GetAppDetails()
        Dim rsSchedule As Recordset
        Dim sSchedSQL As String
        Dim dCurrDate As Date

        Try

            sSchedSQL = ""
            rsSchedule = New Recordset

            ' The outer joins keep the schedule row even when it has no staff, department or
            ' supplier. ISNULL turns those missing names into "", so the text boxes and the
            ' staff-name test below get an empty string instead of DBNull. If either FORENAME or
            ' SURNAME is NULL, the joined name is NULL and also becomes "".
            sSchedSQL = "SELECT agORDERSERVICESCHED.SYSORDERSERVICESCHED, agORDERSERVICESCHED.dFROM, agORDERSERVICESCHED.dTO, "
            sSchedSQL += "ISNULL(s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME,'') AS STAFFNAME, agORDERSERVICESCHED.iORDNO, "
            sSchedSQL += "ISNULL(s3SUPPLIERS.sCOMPANYNAME,'') AS SUPPNAME, agORDERSERVICESCHED.vNOTES, ISNULL(s3STAFFDEPARTMENTS.DEPARTMENT, '') AS STAFFDEPT "
            sSchedSQL += "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
            sSchedSQL += "s3STAFF ON s3STAFFDEPARTMENTS.SYSID = s3STAFF.DEPARTMENT RIGHT OUTER JOIN "
            sSchedSQL += "agORDERSERVICESCHED LEFT OUTER JOIN "
            sSchedSQL += "s3SUPPLIERS ON agORDERSERVICESCHED.iSUPPID = s3SUPPLIERS.SYSID ON s3STAFF.USERid = agORDERSERVICESCHED.iUSERID "
            sSchedSQL += "WHERE SYSORDERSERVICESCHED=" & mySchedAppID

            ' A keyset cursor is used because ADO reports a real RecordCount for it; a
            ' forward-only cursor would report -1 and the block below would never run.
            rsSchedule.Open(sSchedSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
            If rsSchedule.RecordCount > 0 Then
                ' Selects the first option of rgSched when a staff member is assigned and the
                ' second when none is.
                If rsSchedule.Fields("STAFFNAME").Value <> "" Then
                    rgSched.SelectedIndex = 0
                Else
                    rgSched.SelectedIndex = 1
                End If
                cboxSupplier.Text = rsSchedule.Fields("SUPPNAME").Value
                cboxStaffDept.Text = rsSchedule.Fields("STAFFDEPT").Value
                cboxStaffMember.Text = rsSchedule.Fields("STAFFNAME").Value
                ' Formatting with "dd/MM/yyyy" drops the time, so the date editors hold only the
                ' day. The hours and minutes are split into their own combo boxes, so a dFROM of
                ' 14:05 gives "14" and "05".
                deServFrom.DateTime = Format(rsSchedule.Fields("dFROM").Value, "dd/MM/yyyy")
                deServTo.DateTime = Format(rsSchedule.Fields("dTO").Value, "dd/MM/yyyy")
                cboxFromHr.Text = Format(rsSchedule.Fields("dFROM").Value, "HH")
                cboxFromMin.Text = Format(rsSchedule.Fields("dFROM").Value, "mm")
                cboxToHr.Text = Format(rsSchedule.Fields("dTO").Value, "HH")
                cboxToMin.Text = Format(rsSchedule.Fields("dTO").Value, "mm")
                meServJobNotes.Text = rsSchedule.Fields("vNOTES").Value

                ' All three start controls are enabled first, so each load starts editable and
                ' only the checks below can lock them.
                deServFrom.Enabled = True
                cboxFromHr.Enabled = True
                cboxFromMin.Enabled = True

                ' Today's date with the time dropped, used to compare against the appointment's
                ' start day.
                dCurrDate = Format(Now, "dd/MM/yyyy")
                'disable the from date time controls if the order is in the past or if it is for the past parts of the time (hr/min)
                If Format(deServFrom.DateTime, "dd/MM/yyyy") < dCurrDate Then
                    deServFrom.Enabled = False
                    cboxFromHr.Enabled = False
                    cboxFromMin.Enabled = False
                End If
                ' On the start day itself, the two-digit hour strings are compared. Zero padding
                ' keeps the text order the same as the numeric order, so "09" < "10". For example,
                ' a start of "14" when the clock reads "15" locks the controls, while a start of
                ' "16" leaves them editable; minutes play no part.
                If Format(deServFrom.DateTime, "dd/MM/yyyy") = dCurrDate Then
                    'disable the from date time controls if the order is in the past or if it is for the past parts of the time (hr/min)
                    If cboxFromHr.Text <= Format(Now, "HH") Then
                        deServFrom.Enabled = False
                        cboxFromHr.Enabled = False
                        cboxFromMin.Enabled = False
                    End If
                End If

            End If

        Catch ex As Exception
            ' Any failure while loading shows one generic message, and the form keeps whatever the
            ' controls already held.
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Details.", "Error", False, False)
        Finally
            ' Close is called only on an open recordset, because ADO raises an error when Close is
            ' called on a recordset that is already closed.
            If rsSchedule IsNot Nothing AndAlso rsSchedule.State <> ObjectStateEnum.adStateClosed Then
                rsSchedule.Close()
            End If
        End Try

    End Sub

#Region "Bug Fix Code  "

#Region "  Service Task Group"

    Private Sub chkboxShowWeekends_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxShowWeekends.CheckedChanged

        If chkboxShowWeekends.Checked = True Then
            ' Mirrors the check box onto the month view's weekend display.
            SchedServices.MonthView.ShowWeekend = True
        Else
            SchedServices.MonthView.ShowWeekend = False
        End If

    End Sub

    Private Sub seWeeks_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles seWeeks.EditValueChanged

        ' seWeeks.Value is a Decimal, and Convert.ToInt32 rounds it to the nearest even integer,
        ' so 2.5 becomes 2 weeks.
        SchedServices.MonthView.WeekCount = Convert.ToInt32(seWeeks.Value)

    End Sub

    Private Sub chkboxShowInfoForAllOrders_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxShowInfoForAllOrders.CheckedChanged

        ' The scheduler is rebuilt only once bOrdServLoad is True, so changes to this box while it
        ' is False leave the scheduler as it is. The box's CheckState is passed through as the
        ' all-orders switch.
        If bOrdServLoad = True Then
            PopServScheduler(iOrdNo, chkboxShowInfoForAllOrders.CheckState)
        End If

    End Sub

    Private Sub txtServiceItem_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtServiceItem.ButtonClick

        ' A blank or all-space code starts no search, so the entry fields stay as they are.
        If Trim(txtServiceItem.Text) <> "" Then
            SearchServiceCode(txtServiceItem.Text)
        End If

    End Sub

    Private Sub txtServiceItem_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServiceItem.EditValueChanged

    End Sub

    ''' <summary>
    ''' Finds published service items whose code starts with myCode; for example, "SV" becomes the
    ''' pattern "SV%". With one match the entry fields are filled at once. With several matches the
    ''' search panel opens with a grid of them. With no match nothing changes.
    ''' </summary>
    Private Sub SearchServiceCode(ByVal myCode As String)
        Dim rsServCode As Recordset
        Dim cmdServCode As ADODB.Command
        Dim sSQL As String
        Dim sSQL2 As String
        Dim sCodePattern As String
        Dim daOrdServSearch As OleDb.OleDbDataAdapter
        Dim dtOrdServSearch As DataTable

        sSQL = ""
        sSQL2 = ""
        rsServCode = New Recordset

        ' The "?" placeholder lets the same SQL text be run twice: once through the ADO command
        ' here and once through the OleDb adapter for the grid.
        sSQL = ReturnServiceItemSQL("(s3STOCKDESCRIPTION.sOURCODE LIKE ?)")
        sCodePattern = myCode & "%"

        cmdServCode = New ADODB.Command
        cmdServCode.ActiveConnection = myDad.myConnection
        cmdServCode.CommandText = sSQL
        ' The parameter's size is set to the pattern's own length, which holds the whole string
        ' including the trailing "%".
        cmdServCode.Parameters.Append(cmdServCode.CreateParameter("@CODE", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Len(sCodePattern), sCodePattern))

        Try
        ' The connection comes from the command's ActiveConnection, which is why the second
        ' argument is left empty. Errors are not caught here, so they pass up to the calling event
        ' handler once Finally has closed the recordset.
        rsServCode.Open(cmdServCode, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        If rsServCode.RecordCount > 0 Then
            If rsServCode.RecordCount = 1 Then
                txtServiceItem.Text = rsServCode.Fields("Code").Value
                txtServiceItemDesc.Text = rsServCode.Fields("Desc").Value
                txtServiceItemPrice.Text = Convert.ToString(rsServCode.Fields("Item List").Value)
                lblSERVICESTOCKID.Text = Convert.ToString(rsServCode.Fields("ID").Value)
                ' RANGEID is DBNull when the stock item has no range costing row. That case is
                ' stored as "0", the same value ClearServiceItemInfo uses.
                lblSERVICERANGEID.Text = If(IsDBNull(rsServCode.Fields("RANGEID").Value), "0", Convert.ToString(rsServCode.Fields("RANGEID").Value))       'CHANGED to RANGEID
                ' The type code is later used for the discount lookup and to find which order
                ' price line the item affects.
                lblSERVICEITEMTYPEID.Text = rsServCode.Fields("Type Code").Value
            Else
                'save the current splitter position
                'and expanded the splitter position
                mySplitPos = SplitContainerControl2.SplitterPosition
                ' The current position is kept in mySplitPos so the double-click handler and the
                ' close button can restore it.
                SplitContainerControl2.SplitterPosition = 200

                'set the search grid into the search panel
                daOrdServSearch = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
                ' OleDb parameters are matched by position, so "@CODE" is only a label; its value
                ' fills the single "?" in the WHERE clause.
                daOrdServSearch.SelectCommand.Parameters.AddWithValue("@CODE", sCodePattern)
                dtOrdServSearch = New DataTable("ServiceItemSearch")
                daOrdServSearch.Fill(dtOrdServSearch)

                GridOrdServSearch.DataSource = dtOrdServSearch
                ' Columns 0 and 1 are ID and RANGEID, following the SELECT order in
                ' ReturnServiceItemSQL. They are hidden but their values stay available to the
                ' double-click handler.
                GridViewOrdServSearch.Columns(0).Visible = False
                GridViewOrdServSearch.Columns(1).Visible = False
                pServiceItemSearch.Dock = DockStyle.Fill
                pServiceItemSearch.Visible = True
            End If
        End If
        Finally
            ' rsServCode is created before the Try block, so it is never Nothing here, but it may
            ' still be closed if Open failed.
            If rsServCode.State <> ObjectStateEnum.adStateClosed Then
                rsServCode.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Builds the service-item lookup query around the condition supplied by the caller, and always
    ''' limits it to stock with sPUBLISH = 'True'. The column aliases Code, Desc, Item List, ID,
    ''' RANGEID and Type Code are read by name in SearchServiceCode and the grid double-click
    ''' handler, so renaming an alias breaks both. Stock without costing rows is still returned. A
    ''' stock item costed in several ranges gives one row per range, so even an exact code can open
    ''' the search grid.
    ''' </summary>
    Private Function ReturnServiceItemSQL(ByVal myWhere As String) As String
        Dim sSQL As String

        sSQL = ""

        sSQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID AS ID, s3RANGES.SYSID AS RANGEID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], "
        sSQL += "s3STOCKRANGECOSTING.sLISTPRICE AS [Item List], s3RANGES.rRANGENAME AS Range, s3STOCKTYPES.sTYPECODE AS [Type Code] "
        sSQL += "FROM s3RANGES RIGHT OUTER JOIN "
        sSQL += "s3STOCKRANGECOSTING ON s3RANGES.SYSID = s3STOCKRANGECOSTING.sRANGEID RIGHT OUTER JOIN "
        sSQL += "s3STOCKDESCRIPTION LEFT OUTER JOIN "
        sSQL += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID ON "
        sSQL += "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID "
        sSQL += "WHERE " & myWhere & " AND (s3STOCKDESCRIPTION.sPUBLISH = 'True') "

        Return sSQL

    End Function

    Private Sub txtQty_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.EditValueChanged

    End Sub

    Private Sub txtServiceItemQty_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServiceItemQty.EditValueChanged

    End Sub

    Private Sub txtServiceItemQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtServiceItemQty.KeyPress

        ' When AllowNumOrDecimalPoint returns True, the key is marked handled and never reaches
        ' the quantity box.
        If AllowNumOrDecimalPoint(e.KeyChar, txtServiceItemQty) Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtServiceItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtServiceItem.KeyDown

        ' Return runs the same search as the edit button, with the same blank-code guard.
        If e.KeyCode = Keys.Return Then
            If Trim(txtServiceItem.Text) <> "" Then
                SearchServiceCode(txtServiceItem.Text)
            End If
        End If

    End Sub

    Private Sub GridViewOrdServSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewOrdServSearch.DoubleClick

        ' Negative row handles mean no data row is focused, so a double-click on empty space or a
        ' header does nothing.
        If GridViewOrdServSearch.FocusedRowHandle >= 0 Then
            txtServiceItem.Text = GridViewOrdServSearch.GetRowCellValue(GridViewOrdServSearch.FocusedRowHandle, "Code")
            txtServiceItemDesc.Text = GridViewOrdServSearch.GetRowCellValue(GridViewOrdServSearch.FocusedRowHandle, "Desc")
            txtServiceItemPrice.Text = Convert.ToString(GridViewOrdServSearch.GetRowCellValue(GridViewOrdServSearch.FocusedRowHandle, "Item List"))
            lblSERVICESTOCKID.Text = Convert.ToString(GridViewOrdServSearch.GetRowCellValue(GridViewOrdServSearch.FocusedRowHandle, "ID"))
            lblSERVICERANGEID.Text = If(IsDBNull(GridViewOrdServSearch.GetRowCellValue(GridViewOrdServSearch.FocusedRowHandle, "RANGEID")), "0", Convert.ToString(GridViewOrdServSearch.GetRowCellValue(GridViewOrdServSearch.FocusedRowHandle, "RANGEID")))           'CHANGED to RANGEID
            lblSERVICEITEMTYPEID.Text = GridViewOrdServSearch.GetRowCellValue(GridViewOrdServSearch.FocusedRowHandle, "Type Code")
            ' Restores the splitter to the position saved when the search panel was opened.
            SplitContainerControl2.SplitterPosition = mySplitPos
            pServiceItemSearch.Visible = False
        End If

    End Sub

    Private Sub btnCloseServiceSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseServiceSearch.Click

        ' Closing without a choice leaves the entry fields as they were and restores the splitter
        ' saved by the search.
        SplitContainerControl2.SplitterPosition = mySplitPos
        pServiceItemSearch.Visible = False

    End Sub

    ''' <summary>
    ''' Adds the chosen service item to the order. The discount is worked out first. When prices are
    ''' calculated and the item's type has a price line, the order's net value is raised before the
    ''' row is inserted and lowered again if the insert fails. After a successful insert, the
    ''' current revision is copied, the entry fields are cleared and the grid is reloaded.
    ''' </summary>
    Private Sub btnAddServiceItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddServiceItem.Click
        Dim myCommand As OleDb.OleDbCommand
        Dim sSQL As String
        Dim myDiscount As Double
        Dim dItemPrice As Double
        Dim iReturnVal As Integer
        Dim bItemRemoved As Boolean
        Dim myValueID As Long
        Dim dNetAmount As Double
        Dim myNewSeed As Long

        ' "0" is the value ClearServiceItemInfo and the search use for no item, so the button does
        ' nothing until an item is chosen.
        If lblSERVICESTOCKID.Text <> "0" Then

            'DO THE DISCOUNT STUFF
            myDiscount = 0
            dNetAmount = 0
            ' The price sent for the discount is the list price plus whatever AddSwapItemPrice
            ' returns for this stock ID. GetItemDiscount then gets the customer, the type code and
            ' that total.
            dItemPrice = CType(txtServiceItemPrice.Text, Double)
            dItemPrice += AddSwapItemPrice(lblSERVICESTOCKID.Text, "", "", "")
            myDiscount = GetItemDiscount(lblCUSTID.Text, lblSERVICEITEMTYPEID.Text, dItemPrice)

            If bCalcPrices = True Then
                'GET THE VALUE ID
                myValueID = 0
                bItemRemoved = False
                ' A nonzero result identifies the agORDERPRICE row, matched on sysInvoiceValues,
                ' whose NetValue this item changes. Zero leaves the order's net value untouched.
                myValueID = IsProdTypeCalc(lblSERVICEITEMTYPEID.Text)
                If myValueID <> 0 Then
                    If myDiscount <> 0 Then
                        ' The discount is rounded to two places before multiplying. For example, a
                        ' discount of 45.678 with a quantity of 2 gives 45.68 × 2 = 91.36. Without
                        ' a discount, the net amount is the price in txtServiceItemPrice ×
                        ' quantity.
                        dNetAmount = Format(myDiscount, "0.00") * CType(txtServiceItemQty.Text, Double)
                    Else
                        dNetAmount = CType(txtServiceItemPrice.Text, Double) * CType(txtServiceItemQty.Text, Double)
                    End If

                    If bCalcPrices = True Then
                        'CHECK ITEM FOR FOC
                        If IsFOC() = False Then
                            ' The amount is written with the invariant culture so the SQL
                            ' expression always uses "." as the decimal point, as in
                            ' "NetValue+91.36", whatever the user's locale.
                            bItemRemoved = True
                            ' This update runs before the insert below and is undone if the
                            ' insert fails.
                            UpdateData("agORDERPRICE", "NetValue", "NetValue+" & dNetAmount.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & myValueID.ToString)
                        End If
                    End If
                End If
            End If


            'THEN ADD THE ITEM
            sSQL = ""
            myCommand = New OleDb.OleDbCommand
            ' New items are inserted with bSCHEDULED = 'False'. That is why the grid shows them as
            ' "No" and why their removal takes the unscheduled branch. The key comes from
            ' GetNewSeed rather than from the database.
            sSQL = "INSERT INTO agORDERSERVICECODES (SYSORDERSERVICECODES,iORDNO,iSTOCKID,rQTY,mLISTPRICE,iRANGEID,bSCHEDULED,iADDBY,dADDDATE,"
            sSQL += "iMODBY,dMODDATE,mDISCPRICE) VALUES ("

            myNewSeed = s3GBCode.GetNewSeed(myDad)
            sSQL += "?,"        'ID
            sSQL += "?,"        'ORDER NO
            sSQL += "?,"        'STOCKID
            sSQL += "?,"        'QTY
            sSQL += "?,"        'LISTPRICE
            sSQL += "?,"        'RANGEID
            sSQL += "'False',"  'SCHEDULED
            sSQL += "?,"        'ADD USERID
            sSQL += "?,"        'ADD DATE
            sSQL += "?,"        'MOD USERID
            sSQL += "?,"        'MOD DATE
            sSQL += "?)"        'DISC PRICE

            myCommand.CommandText = sSQL
            myCommand.Connection = myDad.myOleConnection
            ' OleDb fills the "?" markers in the order parameters are added, so this sequence must
            ' match the column list above: ID, order, stock, qty, list, range, add user, add date,
            ' mod user, mod date, discount.
            myCommand.Parameters.AddWithValue("@ID", myNewSeed)
            myCommand.Parameters.AddWithValue("@ORDNO", iOrdNo)
            myCommand.Parameters.AddWithValue("@STOCKID", lblSERVICESTOCKID.Text)
            myCommand.Parameters.AddWithValue("@QTY", txtServiceItemQty.Text)
            myCommand.Parameters.AddWithValue("@LISTPRICE", txtServiceItemPrice.Text)
            myCommand.Parameters.AddWithValue("@RANGEID", lblSERVICERANGEID.Text)
            myCommand.Parameters.AddWithValue("@ADDBY", myDad.UserId)
            ' The add and modify dates are sent as date-only strings in month/day/year order.
            myCommand.Parameters.AddWithValue("@ADDDATE", Format(Now, "MM/dd/yyyy"))
            myCommand.Parameters.AddWithValue("@MODBY", myDad.UserId)
            myCommand.Parameters.AddWithValue("@MODDATE", Format(Now, "MM/dd/yyyy"))
            ' The stored discount comes back in the grid as "Item Disc", where a nonzero value
            ' makes removal use it instead of the list price.
            myCommand.Parameters.AddWithValue("@DISCPRICE", myDiscount)
            Try
                ' An insert failure shows a message, takes the amount back off the net value and
                ' skips revisioning and the grid refresh below.
                myCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Adding the Item.", "Error", False, False)
                If bItemRemoved = True Then
                    UpdateData("agORDERPRICE", "NetValue", "NetValue-" & dNetAmount.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & myValueID.ToString)
                End If
                Exit Sub
            End Try

            'DO REVISIONING
            iReturnVal = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
            ' GetID finds the number of the order's revision flagged current. Zero means there is
            ' none, and nothing is copied.
            If iReturnVal <> 0 Then
                CopyNewVerServiceCodes(iOrdNo, iReturnVal.ToString)      'DO SERVICE CODES FIRST, AS THE ORIGINAL ITEM IS DELETED
                CopyNewVerPriceing(iOrdNo, iReturnVal.ToString)
            End If

            'RESET INFO AND GRID
            ClearServiceItemInfo()
            ' Clearing first sets lblSERVICESTOCKID back to "0", so clicking again adds nothing
            ' until a new item is chosen. The grid is then reloaded from the database, and
            ' bItemsAmended marks the order as changed.
            PopServiceItems(iOrdNo)
            bItemsAmended = True
        End If

    End Sub

    ''' <summary>
    ''' Loads every service item of the order, highest ID first, together with any schedule details.
    ''' Resource shows the supplier's name when there is one and otherwise the staff member's name.
    ''' Items with no schedule row get NULL Resource and PO No. and "No" for PO Created. The
    ''' previously focused row handle is restored afterwards; since handles are positions, the same
    ''' position is refocused, which may hold a different item after the reload.
    ''' </summary>
    Private Sub PopServiceItems(ByVal myOrdNo As String)
        Dim daOrdServ As OleDb.OleDbDataAdapter
        Dim dtOrdServ As DataTable
        Dim iOrdServRow As Integer
        Dim sOrdServSQL As String


        ' The focused handle is read before DataSource is replaced, because the new data resets
        ' focus.
        iOrdServRow = GridViewOrdServices.FocusedRowHandle
        sOrdServSQL = ""

        'Added 3 new fields from sched - po created?,PO NO (if any), and supplier name.
        sOrdServSQL = "SELECT agORDERSERVICECODES.SYSORDERSERVICECODES AS ID, s3STOCKTYPES.sTYPECODE AS [Type Code], agORDERSERVICECODES.rQTY AS Qty, s3STOCKDESCRIPTION.sOURCODE AS Code, "
        sOrdServSQL += "s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], agORDERSERVICECODES.mLISTPRICE AS [Item List], agORDERSERVICECODES.mDISCPRICE AS [Item Disc], "
        sOrdServSQL += "CASE WHEN agORDERSERVICECODES.bSCHEDULED = 'True' THEN 'Yes' ELSE 'No' END AS Scheduled, "
        ' Items scheduled to staff have a NULL supplier name and fall through to the staff name.
        ' If neither exists, Resource is NULL.
        sOrdServSQL += "CASE WHEN s3SUPPLIERS.sCOMPANYNAME IS NULL THEN s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME ELSE s3SUPPLIERS.sCOMPANYNAME END AS Resource, "
        sOrdServSQL += "CASE WHEN agORDERSERVICESCHED.bPOCREATED = 'True' THEN 'Yes' ELSE 'No' END AS [PO Created], agORDERSERVICESCHED.iPONO AS [PO No.] "
        sOrdServSQL += "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        sOrdServSQL += "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        sOrdServSQL += "s3SUPPLIERS RIGHT OUTER JOIN "
        sOrdServSQL += "agORDERSERVICESCHED ON s3SUPPLIERS.SYSID = agORDERSERVICESCHED.iSUPPID LEFT OUTER JOIN "
        sOrdServSQL += "s3STAFF ON agORDERSERVICESCHED.iUSERID = s3STAFF.USERid RIGHT OUTER JOIN "
        sOrdServSQL += "agORDERSERVICECODES ON agORDERSERVICESCHED.SYSORDERSERVICESCHED = agORDERSERVICECODES.SYSORDERSERVICESCHED LEFT OUTER JOIN "
        sOrdServSQL += "s3RANGES ON agORDERSERVICECODES.iRANGEID = s3RANGES.SYSID ON s3STOCKDESCRIPTION.sSTOCKID = agORDERSERVICECODES.iSTOCKID "
        sOrdServSQL += "WHERE agORDERSERVICECODES.iORDNO=" & myOrdNo & " ORDER BY agORDERSERVICECODES.SYSORDERSERVICECODES DESC"


        daOrdServ = New OleDb.OleDbDataAdapter(sOrdServSQL, myDad.myOleConnection)
        dtOrdServ = New DataTable("ServiceItems")
        daOrdServ.Fill(dtOrdServ)
        GridOrdServices.DataSource = dtOrdServ

        ' Column indexes follow the SELECT order: 0 is ID and 1 is Type Code, both hidden, and 2–9
        ' run from Qty to Resource. PO Created and PO No. keep their default widths. Reordering
        ' the SELECT shifts every index here.
        GridViewOrdServices.Columns(0).Visible = False
        GridViewOrdServices.Columns(1).Visible = False
        GridViewOrdServices.Columns(2).Width = 40
        GridViewOrdServices.Columns(3).Width = 100
        GridViewOrdServices.Columns(4).Width = 140
        GridViewOrdServices.Columns(5).Width = 65
        GridViewOrdServices.Columns(6).Width = 65
        GridViewOrdServices.Columns(7).Width = 70
        GridViewOrdServices.Columns(8).Width = 120
        GridViewOrdServices.Columns(9).Width = 80

        Try
            ' Setting the focus may fail when the saved handle no longer fits the reloaded rows;
            ' that failure is ignored and the grid keeps its default focus.
            GridViewOrdServices.FocusedRowHandle = iOrdServRow
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Resets the entry fields to a quantity of 1, with "0" in every hidden ID label, which is the
    ''' no-item state btnAddServiceItem_Click checks for.
    ''' </summary>
    Private Sub ClearServiceItemInfo()

        txtServiceItemQty.Text = "1"
        txtServiceItem.Text = ""
        txtServiceItemDesc.Text = ""
        txtServiceItemPrice.Text = ""
        lblSERVICESTOCKID.Text = "0"
        lblSERVICERANGEID.Text = "0"
        lblSERVICEITEMTYPEID.Text = "0"

    End Sub

    Private Sub btnRefreshServiceItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshServiceItems.Click

        ' Reloads from the database, which also shows changes saved by other parts of the form.
        PopServiceItems(iOrdNo)

    End Sub

    ''' <summary>
    ''' Removes the focused service item after confirmation. The stored bSCHEDULED flag picks the
    ''' branch. Both branches subtract the item's net value from the order's price line when prices
    ''' are calculated, delete the item and copy the current revision. The scheduled branch also
    ''' deletes the schedule rows, rebuilds the scheduler and copies the schedule into the revision.
    ''' </summary>
    Private Sub btnRemoveServiceItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveServiceItem.Click
        Dim myPriceID As Long
        Dim bItemRemoved As Boolean
        Dim sType As String
        Dim dNetAmount As Double
        Dim dOrigPrice As Double
        Dim dItemQty As Double
        Dim dItemDisc As Double
        Dim iReturnVal As Integer

        If GridViewOrdServices.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        ' The scheduled test reads bSCHEDULED from the database by the row's ID, not the
        ' "Scheduled" text shown in the grid.
        If s3GBCode.GetBool("bSCHEDULED", "agORDERSERVICECODES", "SYSORDERSERVICECODES=" & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString, myDad) = False Then
            'REMOVE ITEM FROM WHAT WE HAVE IF NOT SCHEDULED
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the item?", "Please Confirm", False, False) = 1 Then
                dNetAmount = 0
                If bCalcPrices = True Then
                    myPriceID = 0
                    bItemRemoved = False
                    sType = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Type Code").ToString
                    ' Price, quantity and discount are taken from the grid row as PopServiceItems
                    ' loaded them. That lets the amount subtracted match the one the add computed
                    ' from the same stored values.
                    dOrigPrice = CType(GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Item List"), Double)
                    dItemQty = CType(GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Qty"), Double)
                    dItemDisc = CType(GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Item Disc"), Double)
                    myPriceID = IsProdTypeCalc(sType)
                    If myPriceID <> 0 Then
                        ' Net removed = discounted price × qty, e.g. 45 × 2 = 90, or list × qty
                        ' without a discount, as the add put on the order's price line.
                        If dItemDisc <> 0 Then dNetAmount = Format(dItemDisc, "0.00") * dItemQty Else dNetAmount = dOrigPrice * dItemQty
                        If bCalcPrices = True Then
                            'CHECK ITEM FOR FOC
                            If IsFOC() = False Then
                                bItemRemoved = True
                                ' This is the mirror of the add, with the amount written with the
                                ' invariant culture so the decimal point is always ".".
                                UpdateData("agORDERPRICE", "NetValue", "NetValue-" & dNetAmount.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & myPriceID.ToString)
                            End If
                        End If
                    End If
                End If
                ' The database row is deleted before the grid row, because the ID is read from the
                ' focused row and DeleteRow changes which row is focused.
                DelData("agORDERSERVICECODES", "SYSORDERSERVICECODES=" & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString)
                GridViewOrdServices.DeleteRow(GridViewOrdServices.FocusedRowHandle)      'WE NEED THIS AND NOT THE POPULATE AS WE NEED TO RE-POPULATE THE SCHEDULER

                'DO REVISIONING
                iReturnVal = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
                If iReturnVal <> 0 Then
                    CopyNewVerServiceCodes(iOrdNo, iReturnVal.ToString)      'DO SERVICE CODES FIRST, AS THE ORIGINAL ITEM IS DELETED
                    CopyNewVerPriceing(iOrdNo, iReturnVal.ToString)
                End If
            End If
        Else
            'WARN THAT ITEM HAS BEEN SCHEDULED AND WILL ALSO BE REMOVED FROM SCHEDULER
            If s3GBCode.cMsgBox("Yes", "No", "This item has been scheduled and will also be removed from scheduler. Are you sure you want to remove the item?", "Please Confirm", False, False) = 1 Then
                ' Same price reversal as the unscheduled branch; only the deletes and the
                ' scheduler refresh differ.
                dNetAmount = 0
                'REMOVE ITEM FROM WHAT WE HAVE JUST THE SCHEDULED BIT
                If bCalcPrices = True Then
                    myPriceID = 0
                    bItemRemoved = False
                    sType = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Type Code").ToString
                    dOrigPrice = CType(GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Item List"), Double)
                    dItemQty = CType(GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Qty"), Double)
                    dItemDisc = CType(GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Item Disc"), Double)
                    myPriceID = IsProdTypeCalc(sType)
                    If myPriceID <> 0 Then
                        If dItemDisc <> 0 Then dNetAmount = Format(dItemDisc, "0.00") * dItemQty Else dNetAmount = dOrigPrice * dItemQty
                        If bCalcPrices = True Then
                            'CHECK ITEM FOR FOC
                            If IsFOC() = False Then
                                bItemRemoved = True
                                UpdateData("agORDERPRICE", "NetValue", "NetValue-" & dNetAmount.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & myPriceID.ToString)
                            End If
                        End If
                    End If
                End If
                ' Schedule rows belonging to this item are deleted before the item itself. Both
                ' filters read the ID from the still-focused grid row, which is why DeleteRow
                ' comes after them.
                DelData("agORDERSERVICESCHED", "SYSORDERSERVICECODES=" & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString)
                DelData("agORDERSERVICECODES", "SYSORDERSERVICECODES=" & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString)
                GridViewOrdServices.DeleteRow(GridViewOrdServices.FocusedRowHandle)      'WE NEED THIS AND NOT THE POPULATE AS WE NEED TO RE-POPULATE THE SCHEDULER
                ' Rebuilds the scheduler so the deleted appointment disappears, using the same
                ' all-orders setting as the check box.
                PopServScheduler(iOrdNo, chkboxShowInfoForAllOrders.CheckState)     'repopulate the scheduler

                'DO REVISIONING
                iReturnVal = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
                ' For a scheduled item the schedule table is copied into the revision as well, so
                ' the revision loses the deleted appointment.
                If iReturnVal <> 0 Then
                    CopyNewVerServiceCodes(iOrdNo, iReturnVal.ToString)      'DO SERVICE CODES FIRST, AS THE ORIGINAL ITEM IS DELETED
                    CopyNewVerServiceSched(iOrdNo, iReturnVal.ToString)      'DO SERVICE SCHED, AS THE SCHEDULED SERVICE ITEM IS DELETED
                    CopyNewVerPriceing(iOrdNo, iReturnVal.ToString)
                End If
            End If
        End If

        bItemsAmended = True

    End Sub

#End Region


#End Region

#End Region

End Class
