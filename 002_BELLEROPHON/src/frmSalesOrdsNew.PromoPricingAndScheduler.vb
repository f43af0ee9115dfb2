' Holds the sales order form's promo-code pricing, bulk change of default handles and drawers, and
' the service-staff scheduler. ChangePromoTypePrices reads one promo's value and stock types,
' adjusts the discount on each matching order line, moves the order's NetValue bucket the opposite
' way, and then reloads items and totals. On the scheduler side, PopServScheduler builds
' appointments through AddMsgToCal. SchedServices_SelectionChanged stores the picked appointment's
' ID in mySchedAppID, and CheckAppOK reads that ID when validating an update. Everything is keyed
' to the form's current order iOrdNo, and NetValue changes happen only while bCalcPrices is set.
Option Explicit On

Imports ADODB
Imports DevExpress

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region " PromoCode Stuff "
    ''' <summary>
    ''' Applies or reverses a promo on the current order, with myStrSym ("+" or "-") spliced into
    ''' the SQL update expressions. A first query gets the promo's value, value type, optional
    ''' supplier and stock type codes. A second query finds the matching order lines. Value type 0
    ''' is a fixed amount per line and type 1 is a percentage of the line's list price.
    ''' </summary>
    Private Sub ChangePromoTypePrices(ByVal myPromoID As String, ByVal myStrSym As String)
        Dim xSQL As String = ""
        Dim adoPromos As New ADODB.Recordset
        Dim myVal As Double = 0
        Dim iPromoValType As Short = 0
        Dim sProdTyps As String = ""
        Dim mySuppID As Long = 0
        Dim sSuppClause As String = ""
        Dim dCurrListPrice As Double = 0

        ' The RIGHT OUTER JOIN keeps the promo row even when it has no product rows, and such rows
        ' come back with a null sTYPECODE.
        xSQL = "SELECT agPROMOCODES.sVALUE, agPROMOPRODS.iTYPE, agPROMOCODES.sVALUETYPE, s3STOCKTYPES.sTYPECODE, agPROMOPRODS.iSUPPID "
        xSQL = xSQL & "FROM agPROMOPRODS LEFT OUTER JOIN "
        xSQL = xSQL & "s3STOCKTYPES ON agPROMOPRODS.iTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
        xSQL = xSQL & "agPROMOCODES ON agPROMOPRODS.SYSPROMOCODES = agPROMOCODES.SYSPROMOCODES "
        xSQL = xSQL & "WHERE(agPROMOCODES.SYSPROMOCODES = " & myPromoID & ")"

        adoPromos.Open(xSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If adoPromos.RecordCount > 0 Then
            adoPromos.MoveFirst()
            ' sVALUE and sVALUETYPE come from the single promo row, so the first row serves.
            ' iSUPPID is taken from the first product row only.
            myVal = CDbl(adoPromos.Fields("sVALUE").Value)
            If Not IsDBNull(adoPromos.Fields("iSUPPID").Value) Then mySuppID = CLng(adoPromos.Fields("iSUPPID").Value)
            iPromoValType = CShort(adoPromos.Fields("sVALUETYPE").Value)
            Do While adoPromos.EOF = False
                ' Builds a text list such as "A,B," for the IN clause below, skipping rows whose
                ' type code is null.
                If Not IsDBNull(adoPromos.Fields("sTYPECODE").Value) Then sProdTyps = sProdTyps + adoPromos.Fields("sTYPECODE").Value + ","
                adoPromos.MoveNext()
            Loop
        End If
        ' With no stock types there is nothing to adjust, so the recordset is closed and the
        ' refresh calls at the end are also skipped.
        If sProdTyps = "" Then adoPromos.Close() : Exit Sub
        ' Drops the trailing comma: "A,B," becomes "A,B".
        sProdTyps = Mid(sProdTyps, 1, Len(sProdTyps) - 1)
        adoPromos.Close()

        ' A supplier ID of 0 means the promo is not tied to a supplier, so no supplier filter is
        ' added.
        If mySuppID <> 0 Then sSuppClause = " AND (s3STOCKSUPPS.sSUPPID=" + mySuppID.ToString + ")"

        xSQL = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sQTY, s3ORDERDETAIL.sITEM, s3STOCKDESCRIPTION.sOURCODE, s3STOCKTYPES.sTYPECODE, s3ORDERDETAIL.sLIST, "
        xSQL = xSQL & "s3ORDERDETAIL.sTotalDisc, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPS.sDEFAULT "
        xSQL = xSQL & "FROM s3STOCKRANGECOSTING LEFT OUTER JOIN "
        xSQL = xSQL & "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND "
        xSQL = xSQL & "s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID RIGHT OUTER JOIN "
        xSQL = xSQL & "s3ORDERDETAIL ON s3STOCKRANGECOSTING.sRANGEID = s3ORDERDETAIL.sRANGE AND "
        xSQL = xSQL & "s3STOCKRANGECOSTING.sSTOCKID = s3ORDERDETAIL.sITEM LEFT OUTER JOIN "
        xSQL = xSQL & "s3STOCKTYPES RIGHT OUTER JOIN "
        xSQL = xSQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID "
        ' Only lines of this order that are not exploded match, with a null flag counting as
        ' 'False', and their stock type must be in the promo's list.
        xSQL = xSQL & "WHERE (s3ORDERDETAIL.sORDERID = " & iOrdNo & ") AND (ISNULL(s3ORDERDETAIL.sEXPLODED, 'False') = 'False') AND (s3STOCKTYPES.sTYPECODE IN (" & sProdTyps & ")) "
        xSQL = xSQL & sSuppClause

        adoPromos.Open(xSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If adoPromos.RecordCount > 0 Then
            adoPromos.MoveFirst()
            Do While adoPromos.EOF = False
                ' Fixed amount: with myStrSym "+" and myVal 5, the update expression is
                ' "sTOTALDISC+5", written with a culture-independent decimal point.
                If iPromoValType = 0 Then
                    dCurrListPrice = myVal
                    UpdateData("s3ORDERDETAIL", "sTOTALDISC", "sTOTALDISC" + myStrSym + myVal.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" + adoPromos.Fields("SYSID").Value.ToString)
                End If
                If iPromoValType = 1 Then
                    ' Percentage of list, rounded to 2 decimals through Format: sLIST 80 and myVal
                    ' 15 give 12.00.
                    dCurrListPrice = CDbl((adoPromos.Fields("sLIST").Value * myVal) / 100)
                    dCurrListPrice = CDbl(Format(dCurrListPrice, "0.00"))
                    UpdateData("s3ORDERDETAIL", "sTOTALDISC", "sTOTALDISC" + myStrSym + dCurrListPrice.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" + adoPromos.Fields("SYSID").Value.ToString)
                End If

                ' Moves the stock type's agORDERPRICE bucket against the discount change. Adding a
                ' discount ("+") lowers NetValue by dCurrListPrice, and removing one raises it
                ' back.
                If bCalcPrices = True Then
                    Dim iCalcID As Long = 0
                    Dim bAddCalc As Boolean = False
                    ' A zero ID means the type has no price bucket, so NetValue is left alone. A
                    ' nonzero ID selects the row through sysInvoiceValues. Free-of-charge orders
                    ' (IsFOC) are also skipped.
                    iCalcID = IsProdTypeCalc(adoPromos.Fields("sTYPECODE").Value)
                    If iCalcID <> 0 Then
                        If bCalcPrices = True Then
                            If IsFOC() = False Then
                                bAddCalc = True
                                If myStrSym = "+" Then
                                    UpdateData("agORDERPRICE", "NetValue", "NetValue-" & dCurrListPrice.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & iCalcID.ToString)
                                Else
                                    UpdateData("agORDERPRICE", "NetValue", "NetValue+" & dCurrListPrice.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & iCalcID.ToString)
                                End If
                            End If
                        End If
                    End If
                End If
                adoPromos.MoveNext()
            Loop
        End If
        adoPromos.Close()

        ' The grid and totals are reloaded after every line is updated, in this order: items, list
        ' totals, invoice prices, invoice totals.
        GetOrderItems()
        GetListPriceTotals()
        GetInvoicePrices(False, "")
        GetInvoiceTotals(False, "")

    End Sub

    ''' <summary>
    ''' Returns True when the promo focused in GridViewPromoCodes already has at least one
    ''' agORDERPROMOCODES row for this order.
    ''' </summary>
    Private Function CheckPromoCodeAdded() As Boolean
        CheckPromoCodeAdded = False
        Dim xSQL As String = ""
        Dim objTestCmOrg As New OleDb.OleDbCommand
        xSQL = "SELECT COUNT (SYSORDERPROMOCODES) FROM agORDERPROMOCODES WHERE iORDNO=" & iOrdNo & " AND SYSPROMOCODES=" & GridViewPromoCodes.GetRowCellValue(GridViewPromoCodes.FocusedRowHandle, "ID").ToString
        objTestCmOrg.CommandText = xSQL
        objTestCmOrg.Connection = myDad.myOleConnection
        If objTestCmOrg.ExecuteScalar > 0 Then
            CheckPromoCodeAdded = True
        End If
    End Function

    ''' <summary>
    ''' Deletes only the focused applied code, after the user picks the first button ("Yes",
    ''' returned as 1), then reloads the applied-codes grid.
    ''' </summary>
    Private Sub btnRemPromoCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemPromoCode.Click
        If GridViewOrdPromo.FocusedRowHandle >= 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to Remove the Selected Code?", "Please Confirm", False, False) = 1 Then
                DelData("agORDERPROMOCODES", "iORDNO=" & iOrdNo & " AND SYSORDERPROMOCODES=" & GridViewOrdPromo.GetRowCellValue(GridViewOrdPromo.FocusedRowHandle, "ID").ToString)
                PopOrderPromoCodes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the grid shows codes, then deletes every applied code for this order in one
    ''' statement.
    ''' </summary>
    Private Sub btnRemAllPromoCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemAllPromoCodes.Click
        If GridViewOrdPromo.RowCount > 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to Remove all the Codes?", "Please Confirm", False, False) = 1 Then
                DelData("agORDERPROMOCODES", "iORDNO=" & iOrdNo)
                PopOrderPromoCodes()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter starts the search. Blank or whitespace-only text is refused, and otherwise the raw
    ''' text, which may be part of a code, goes to PopPromoCodes.
    ''' </summary>
    Private Sub txtPromoCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPromoCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(sender.text) = "" Then
                cMsgBoxOK("Ok", "You must enter a Full Code or Part of a Code before you can search.", "Code Problem", False, False)
            Else
                PopPromoCodes(sender.text)
            End If
        End If
    End Sub

    Private Sub GridViewPromoCodes_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewPromoCodes.RowCellStyle

    End Sub

#End Region

#Region " Changing Defaults "
    ''' <summary>
    ''' Refused once the order is live, complete or delivered. Otherwise the chosen handle and
    ''' drawer IDs are saved as the order defaults in s3ORDERINFO and written to every detail line
    ''' of the order, then the items are reloaded. Any exception in these steps shows a single
    ''' generic error.
    ''' </summary>
    Private Sub btnChangeHandles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeHandles.Click
        Dim iOrdStatus As Long = GetID("ORDSTATUS", "s3ORDERS", "SYSID=" & iOrdNo)
        If iOrdStatus = cnstLIVEORDER Or iOrdStatus = cnstCOMPORDER Or iOrdStatus = cnstDELIVERED Then
            cMsgBoxOK("Ok", "The Order is now in a Status where it cannot be ammended and therefore the items cannot be changed.", "Information", False, False)
        Else
            If cMsgBox("Yes", "No", "Change the items on the Order to the Ones Selected? (This will Save the New Defaults and Change the Items accordingly)", "Please Confirm", False, False) = 1 Then

                Try

                    UpdateData("s3ORDERINFO", "sDEFHANDLE", iDefHandleID.ToString, "sORDERID=" & iOrdNo)
                    UpdateData("s3ORDERINFO", "sDEFDRAWER", iDefDrawerHandleID.ToString, "sORDERID=" & iOrdNo)

                    UpdateData("s3ORDERDETAIL", "sHANDLE", iDefHandleID.ToString, "sORDERID=" & iOrdNo)
                    UpdateData("s3ORDERDETAIL", "sDRAWER", iDefDrawerHandleID.ToString, "sORDERID=" & iOrdNo)
                    GetOrderItems()
                    cMsgBoxOK("Ok", "The Defaults and Items were changed.", "Success", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error in Change the defaults and items.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

#End Region

#Region " Drag N Drop of Scheduler Staff "
    Private Sub SchedServices_AppointmentDrag(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentDragEventArgs) Handles SchedServices.AppointmentDrag

    End Sub

    Private Sub SchedAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchedServices.Click

    End Sub

    Private Sub cboxStaffMember_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    Private Sub cboxStaffMember_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    ''' <summary>
    ''' Resolves the department name in cboxStaffDept to its SYSID, then fills cboxStaffMember with
    ''' the enabled staff of that department as "Forename Surname", sorted by forename then surname.
    ''' Any failure shows a message and leaves the list as it was.
    ''' </summary>
    Private Sub PopStaffMembers()
        Dim xSQL As String
        Try
            xSQL = ""
            xSQL = "SELECT FORENAME + ' ' + SURNAME AS STAFFNAME "
            xSQL = xSQL & "FROM s3STAFF "
            xSQL = xSQL & "WHERE (DEPARTMENT = " & GetID("SYSID", "s3STAFFDEPARTMENTS", "DEPARTMENT='" & s3GBCode.CheckString(cboxStaffDept.Text) & "'").ToString & ") AND (ENABLED = 'True') "
            xSQL = xSQL & "ORDER BY FORENAME, SURNAME"
            PopComboBox(cboxStaffMember, xSQL, "STAFFNAME", False)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error in loading the staff members for the selected department.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" when the appointment is acceptable, otherwise the message of the first failing
    ''' check; bExit stops later checks. A new appointment must start and end in the future. An
    ''' update only needs a future end, so an appointment already under way can still be edited. A
    ''' start equal to the end is rejected. The clash check runs only for a staff ID above 0.
    ''' </summary>
    Private Function CheckAppOK(ByVal myUserID As String, ByVal mySuppID As String, ByVal myOrderNo As String, ByVal myDateFrom As Date, ByVal myDateTo As Date, ByVal bUpdate As Boolean) As String
        CheckAppOK = ""
        Dim bExit As Boolean = False
        If bExit = False Then
            If myDateFrom > myDateTo Then
                bExit = True
                CheckAppOK = "The date from cannot be after the date to."
            End If
        End If
        If bExit = False Then
            If myDateTo < myDateFrom Then
                bExit = True
                CheckAppOK = "The date to cannot be before the date from."
            End If
        End If
        If bExit = False Then
            If bUpdate = False Then
                If myDateTo < Now() Or myDateFrom < Now() Then
                    bExit = True
                    CheckAppOK = "The date/time values cannot be before todays date or time."
                End If
            Else
                If myDateTo < Now() Then
                    bExit = True
                    CheckAppOK = "The date/time values cannot be before todays date or time."
                End If
            End If
        End If
        If bExit = False Then
            If myDateFrom = myDateTo Then
                bExit = True
                CheckAppOK = "The dates and times cannot be the same."
            End If
        End If
        If bExit = False Then
            If CDbl(myUserID) > 0 Then
                Dim sAdd As String = ""
                Dim adoChkSchd As New ADODB.Recordset
                Dim xSQL As String = ""
                Dim bFound As Boolean = False

                ' On update the appointment being edited, identified by mySchedAppID, is left out
                ' so it cannot clash with itself.
                If bUpdate = True Then
                    sAdd = " AND (agORDERSERVICESCHED.SYSORDERSERVICESCHED<> " & mySchedAppID & ") "
                End If
                xSQL = "SELECT * FROM agORDERSERVICESCHED WHERE (iUSERID=" & myUserID & ") AND "
                ' Only bookings starting on or after today's date, at midnight, are compared. The
                ' date is sent as MM/dd/yyyy text.
                xSQL = xSQL & "(dFROM>='" & Format(Now(), "MM/dd/yyyy") & "') "
                xSQL = xSQL & sAdd
                adoChkSchd.Open(xSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If adoChkSchd.RecordCount > 0 Then
                    adoChkSchd.MoveFirst()
                    Do While adoChkSchd.EOF = False
                        ' Clash when the new start falls inside an existing booking, both ends
                        ' inclusive. An existing 09:00–11:00 booking and a new 10:00–12:00 one
                        ' match here.
                        If myDateFrom >= adoChkSchd.Fields("dFROM").Value And myDateFrom <= adoChkSchd.Fields("dTO").Value Then
                            bFound = True
                            ' The message either says the clash is on this same order or names the
                            ' other order as "SO" plus its number.
                            If myOrderNo = adoChkSchd.Fields("iORDNO").Value Then
                                CheckAppOK = "The staff member you are trying to add to the scheduler is already booked for this time frame for this order. Please check and amend."
                            Else
                                CheckAppOK = "The staff member you are trying to add to the scheduler is already booked for this time frame for SO" & adoChkSchd.Fields("iORDNO").Value.ToString & ". Please check and amend."
                            End If
                            Exit Do
                        End If

                        ' Catches a new booking that starts earlier but runs into an existing one.
                        ' For an existing 09:00–11:00, a new 08:00–09:30 has its end after 09:00
                        ' and its start before 11:00. The loop stops at the first clash found.
                        If myDateTo >= adoChkSchd.Fields("dFROM").Value And myDateFrom <= adoChkSchd.Fields("dTO").Value Then
                            bFound = True
                            If myOrderNo = adoChkSchd.Fields("iORDNO").Value Then
                                CheckAppOK = "The staff member you are trying to add to the scheduler is already booked for this time frame for this order. Please check and amend."
                            Else
                                CheckAppOK = "The staff member you are trying to add to the scheduler is already booked for this time frame for SO" & adoChkSchd.Fields("iORDNO").Value.ToString & ". Please check and amend."
                            End If
                            Exit Do
                        End If
                        adoChkSchd.MoveNext()
                    Loop
                End If
                adoChkSchd.Close()
            End If
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the scheduler's appointments from scratch, and the ID and POCREATED custom field
    ''' mappings are re-added each time. By default only this order's rows load. With bAllOrders, a
    ''' date window around the scheduler's Start is used instead.
    ''' </summary>
    Private Sub PopServScheduler(ByVal myOrderNo As String, Optional ByVal bAllOrders As Boolean = False)
        Dim xSQL As String = ""
        Dim adoAppts As New ADODB.Recordset

        Dim sWhere As String = "WHERE agORDERSERVICESCHED.iORDNO=" & myOrderNo

        SchedulerStorage1.Appointments.Clear()
        SchedulerStorage1.Appointments.CustomFieldMappings.Clear()

        SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("POCREATED", ""))
        SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("ID", ""))

        If bAllOrders = True Then
            ' The window runs from 28 days before Start to (visible intervals + 4) × 7 − 1 days
            ' after it. With 7 visible intervals that is 11 × 7 = 77, so dTO must fall within
            ' Start + 76 days.
            Dim iFixed As Short = CShort(SchedServices.ActiveView.GetVisibleIntervals.Count + 4)
            Dim iFixedDays As Short = CShort(iFixed * 7)
            sWhere = "WHERE agORDERSERVICESCHED.dFROM >='" & Format(SchedServices.Start.AddDays(-28), "MM/dd/yyyy") & "'  AND dTO <='" & Format(SchedServices.Start.AddDays(iFixedDays - 1), "MM/dd/yyyy") & "'"
        End If

        xSQL = "SELECT agORDERSERVICESCHED.SYSORDERSERVICESCHED, agORDERSERVICESCHED.dFROM, agORDERSERVICESCHED.dTO, "
        xSQL = xSQL & "ISNULL(s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME,'') AS STAFFNAME, agORDERSERVICESCHED.iORDNO, "
        xSQL = xSQL & "ISNULL(s3SUPPLIERS.sCOMPANYNAME,'') AS SUPPNAME, agORDERSERVICESCHED.bPOCREATED "
        xSQL = xSQL & "FROM agORDERSERVICESCHED LEFT OUTER JOIN "
        xSQL = xSQL & "s3SUPPLIERS ON agORDERSERVICESCHED.iSUPPID = s3SUPPLIERS.SYSID LEFT OUTER JOIN "
        xSQL = xSQL & "s3STAFF ON agORDERSERVICESCHED.iUSERID = s3STAFF.USERid "
        xSQL = xSQL & sWhere

        adoAppts.Open(xSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If adoAppts.RecordCount > 0 Then
            adoAppts.MoveFirst()
            Do While adoAppts.EOF = False
                If bAllOrders = True Then
                    ' In all-orders mode the order number is passed so each appointment shows "SO"
                    ' and its number. In single-order mode "" is passed, so no location is set.
                    AddMsgToCal(adoAppts.Fields("SYSORDERSERVICESCHED").Value.ToString, adoAppts.Fields("bPOCREATED").Value, adoAppts.Fields("dFROM").Value, adoAppts.Fields("dTO").Value, adoAppts.Fields("STAFFNAME").Value, adoAppts.Fields("SUPPNAME").Value, adoAppts.Fields("iORDNO").Value)
                Else
                    AddMsgToCal(adoAppts.Fields("SYSORDERSERVICESCHED").Value.ToString, adoAppts.Fields("bPOCREATED").Value, adoAppts.Fields("dFROM").Value, adoAppts.Fields("dTO").Value, adoAppts.Fields("STAFFNAME").Value, adoAppts.Fields("SUPPNAME").Value, "")
                End If
                adoAppts.MoveNext()
            Loop
        End If
        adoAppts.Close()
    End Sub

    ''' <summary>
    ''' Staff bookings show the staff name, and bookings without staff show the supplier name.
    ''' LabelId 3 is used only when the passed order number equals iOrdNo; other bookings get 0 for
    ''' staff and 2 for suppliers. The ID and POCREATED fields carry the schedule row key and PO
    ''' flag, and the ID is read back in SchedServices_SelectionChanged.
    ''' </summary>
    Private Sub AddMsgToCal(ByVal myAppID As String, ByVal bPOCreated As Boolean, ByVal myDateFrom As Date, ByVal myDateTo As Date, ByVal myStaffName As String, ByVal mySuppName As String, Optional ByVal myOrdNo As String = "")
        Dim myAppt As DevExpress.XtraScheduler.Appointment = Me.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
        myAppt.AllDay = False


        If myOrdNo <> "" Then myAppt.Location = "SO" & myOrdNo
        If myStaffName <> "" Then
            If myOrdNo = iOrdNo Then
                myAppt.LabelId = 3
            Else
                myAppt.LabelId = 0
            End If
            myAppt.Subject = myStaffName
        Else
            If myOrdNo = iOrdNo Then
                myAppt.LabelId = 3
            Else
                myAppt.LabelId = 2
            End If
            myAppt.Subject = mySuppName
        End If
        myAppt.Start = myDateFrom
        myAppt.End = myDateTo
        myAppt.CustomFields("ID") = myAppID
        myAppt.CustomFields("POCREATED") = bPOCreated
        SchedulerStorage1.Appointments.Add(myAppt)
    End Sub

    Private Sub SchedServices_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SchedServices.DragDrop

    End Sub

    ''' <summary>
    ''' A right click opens the orders popup at the pointer's current screen position.
    ''' </summary>
    Private Sub SchedServices_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SchedServices.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim myPo As New Point(Cursor.Position.X, Cursor.Position.Y)
            PopupMenuOrders.ShowPopup(BarManager1, myPo)
        End If
    End Sub

    Private Sub SchedServices_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SchedServices.MouseDown

    End Sub

    Private Sub SchedServices_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SchedServices.MouseUp

    End Sub

    ''' <summary>
    ''' With exactly one appointment selected, update and remove are enabled, its schedule ID is
    ''' stored for CheckAppOK and its details are loaded. Any other selection clears the stored ID
    ''' and the detail fields. The add button is disabled either way.
    ''' </summary>
    Private Sub SchedServices_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedServices.SelectionChanged
        If SchedServices.SelectedAppointments.Count = 1 Then
            Me.btnAddToSchedule.Enabled = False
            Me.btnUpdateSelApp.Enabled = True
            Me.btnRemoveSelApp.Enabled = True
            mySchedAppID = SchedServices.SelectedAppointments(0).CustomFields("ID").ToString
            GetAppDetails()
        Else
            Me.btnAddToSchedule.Enabled = False
            Me.btnUpdateSelApp.Enabled = False
            Me.btnRemoveSelApp.Enabled = False
            mySchedAppID = ""
            Me.btnClearSchedInfo.PerformClick()
        End If
    End Sub
#End Region

End Class
