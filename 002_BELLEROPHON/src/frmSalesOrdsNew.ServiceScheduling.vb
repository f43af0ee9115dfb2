' Schedules an order's service items on a DevExpress scheduler, assigning each to a staff member
' or a supplier, and raises purchase orders for the supplier-assigned ones. The user focuses a row
' in the services grid, prepares the entry panel, then adds the appointment. Adding validates the
' assignee and times, inserts a schedule row and links the service code row to it. Update and
' remove act on the selected scheduler appointment and are refused once its POCREATED field is
' set. Every change copies service data to the order's current revision when one exists, and PO
' creation ends by alerting the creator's authorisers.
Imports System.Drawing.Printing
Imports System.math
Imports System.Data.OleDb
Imports ADODB
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Commands
Imports DevExpress.utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Links
Imports DevExpress.XtraReports.UI

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm
    '### Public Fields ###'
    '### Private Fields ###'

    Private Sub btnScheduleServiceItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScheduleServiceItem.Click

        '### CHECK IF AN ITEM IS SELECTED ###'
        If GridViewOrdServices.FocusedRowHandle >= 0 Then

            '### CHECK THAT THE ITEM HAS NOT ALREADY BEEN SCHEDULED ###'
            If GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Scheduled") = "No" Then

                ' Clears the entry panel first so values from an earlier appointment do not carry
                ' over. The clear handler also resets the radio group to staff, which shows the
                ' staff panel.
                btnClearSchedInfo.PerformClick()

                ' Puts the panel into add mode. Add stays enabled until it is used or the grid row
                ' changes; update and remove apply only to existing appointments.
                btnAddToSchedule.Enabled = True
                btnUpdateSelApp.Enabled = False
                btnRemoveSelApp.Enabled = False

                ' Only the From date and time controls are enabled here; the To controls keep
                ' whatever enabled state they already had.
                deServFrom.Enabled = True
                cboxFromHr.Enabled = True
                cboxFromMin.Enabled = True

                ' When the order has an actual delivery date, the service defaults to that day.
                ' CDate parses the text with the current culture.
                If txtActDelDate.Text <> "" Then
                    deServFrom.DateTime = CDate(txtActDelDate.Text)
                    deServTo.DateTime = deServFrom.DateTime
                End If

                ' Focus goes to the first field of the visible panel. Index 0 means staff and any
                ' other index means supplier, the same convention the add and update handlers use.
                If rgSched.SelectedIndex = 0 Then
                    cboxStaffDept.Focus()
                Else
                    cboxSupplier.Focus()
                End If

            Else
                cMsgBoxOK("Ok", "This item has already been scheduled.", "Information", False, False)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Resets the panel to its defaults: staff mode, empty selections and notes, today's date and a
    ''' one-hour slot starting at the next hour. For example, at 14:35 From becomes 15:00 and To
    ''' becomes 16:00.
    ''' </summary>
    Private Sub btnClearSchedInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSchedInfo.Click

        rgSched.SelectedIndex = 0
        cboxStaffDept.Text = ""
        cboxStaffMember.Text = ""
        cboxSupplier.Text = ""
        meServJobNotes.Text = ""

        deServFrom.DateTime = Now

        deServTo.DateTime = Now

        cboxFromHr.Text = Format(Now.AddHours(1), "HH")
        cboxFromMin.Text = "00"
        cboxToHr.Text = Format(Now.AddHours(2), "HH")
        cboxToMin.Text = "00"

    End Sub
    Private Sub cboxStaffDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxStaffDept.SelectedIndexChanged

    End Sub
    Private Sub cboxStaffDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStaffDept.TextChanged

        ' Every text change in the department box, including typing and clearing it, refills the
        ' staff member list through PopStaffMembers.
        PopStaffMembers()

    End Sub
    ''' <summary>
    ''' Shows exactly one of the two assignee panels, so only the staff or the supplier inputs are
    ''' visible at any time.
    ''' </summary>
    Private Sub rgSched_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgSched.SelectedIndexChanged
        If rgSched.SelectedIndex = 0 Then
            pSchedUsers.Visible = True
            pSchedSupps.Visible = Not pSchedUsers.Visible
        Else
            pSchedUsers.Visible = False
            pSchedSupps.Visible = Not pSchedUsers.Visible
        End If
    End Sub
    Private Sub cboxSupplier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSupplier.SelectedIndexChanged
    End Sub
    Private Sub btnAddToSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToSchedule.Click

        Dim MyCommand As New OleDbCommand
        Dim sSQLCmd As String = ""
        ' -1 marks the side that was not chosen. In staff mode SuppInfo stays -1 and is written to
        ' iSUPPID, which keeps the row out of the iSUPPID>0 checks in the PO handler.
        Dim UserInfo, SuppInfo As Long
        UserInfo = -1 : SuppInfo = -1
        Dim ErrStr As String = ""
        Dim sFrom, sTo As DateTime
        sFrom = Nothing : sTo = Nothing

        Dim newID As String

        If rgSched.SelectedIndex = 0 Then
            ' Staff are matched on the full name as shown in the combo, FORENAME plus a space plus
            ' SURNAME. A returned ID of 0 is treated as no match.
            UserInfo = GetID("USERID", "s3STAFF", "FORENAME+' '+SURNAME='" & CheckString(cboxStaffMember.Text) & "'")
            If UserInfo = 0 Then ErrStr = "The Staff Member you have chosen doesn't seem to be valid. Please check and amend."
        Else
            ' Suppliers are matched on company name, and a returned ID of 0 is treated as invalid.
            SuppInfo = GetID("SYSID", "s3SUPPLIERS", "sCOMPANYNAME='" & CheckString(cboxSupplier.Text) & "'")
            If SuppInfo = 0 Then ErrStr = "The Supplier you have chosen doesn't seem to be valid. Please check and amend."
        End If

        If ErrStr = "" Then
            ' Rebuilds each timestamp from the date part and the hour and minute combo texts. For
            ' example, hour "09" and minute "30" give 09:30 on the chosen day. The string is
            ' day-first and is parsed by CDate under the current culture.
            sFrom = CDate(Format(deServFrom.DateTime, "dd/MM/yyyy") & " " & cboxFromHr.Text & ":" & cboxFromMin.Text)
            sTo = CDate(Format(deServTo.DateTime, "dd/MM/yyyy") & " " & cboxToHr.Text & ":" & cboxToMin.Text)

            ' The final False tells CheckAppOK that this is a new appointment. Any non-empty
            ' result stops the save and is shown to the user as the error.
            ErrStr = CheckAppOK(UserInfo.ToString, SuppInfo.ToString, iOrdNo, sFrom, sTo, False)
        End If

        If ErrStr = "" Then
            ' Add is disabled before the insert, so a second click cannot insert another row for
            ' the same item. Only the Schedule button re-enables it.
            btnAddToSchedule.Enabled = False

            ' The key comes from GetNewSeed rather than the database. The same value is reused
            ' below to link the service code row.
            Dim mySeed As Long = GetNewSeed(myDad)
            newID = mySeed.ToString

            ' Dates are written month-first (MM/dd/yyyy HH:mm), unlike the day-first format used
            ' to parse the input. The row starts with bPOCREATED 'False' and iPONO 0, and its
            ' service code is the focused grid row's ID.
            sSQLCmd = "INSERT INTO agORDERSERVICESCHED (SYSORDERSERVICESCHED,iORDNO,iUSERID,dFROM,dTO,iADDBY,dADDDATE,"
            sSQLCmd = sSQLCmd & "iMODBY,dMODDATE,vNOTES,iSUPPID,SYSORDERSERVICECODES,bPOCREATED,iPONO) VALUES( "
            sSQLCmd = sSQLCmd & newID & ","
            sSQLCmd = sSQLCmd & iOrdNo & ","
            sSQLCmd = sSQLCmd & UserInfo.ToString & ",'"
            sSQLCmd = sSQLCmd & Format(sFrom, "MM/dd/yyyy HH:mm").ToString & "','"
            sSQLCmd = sSQLCmd & Format(sTo, "MM/dd/yyyy HH:mm").ToString & "',"
            sSQLCmd = sSQLCmd & myDad.UserId.ToString & ",'"
            sSQLCmd = sSQLCmd & Format(Now, "MM/dd/yyyy HH:mm").ToString & "',"
            sSQLCmd = sSQLCmd & myDad.UserId.ToString & ",'"
            sSQLCmd = sSQLCmd & Format(Now, "MM/dd/yyyy HH:mm").ToString & "','"
            sSQLCmd = sSQLCmd & CheckString(meServJobNotes.Text) & "',"
            sSQLCmd = sSQLCmd & SuppInfo.ToString & ","
            sSQLCmd = sSQLCmd & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString & ","
            sSQLCmd = sSQLCmd & "'False',0)"

            MyCommand.Connection = myDad.myOleConnection
            MyCommand.CommandText = sSQLCmd

            ' A failed insert only shows a message. The link updates, revision copy and refresh
            ' below still run.
            Try
                MyCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error scheduling the item.", "Error", False, False)
            End Try

            ' Points the service code row at the new schedule row, then flags it scheduled.
            UpdateData("agORDERSERVICECODES", "SYSORDERSERVICESCHED", newID, "SYSORDERSERVICECODES=" & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString)
            UpdateData("agORDERSERVICECODES", "bSCHEDULED", "'True'", "SYSORDERSERVICECODES=" & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString)

            ' A revision number of 0 is taken as no current revision, so nothing is copied.
            ' Otherwise both the service codes and the schedule are copied to that revision.
            Dim iRev As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
            If iRev <> 0 Then
                CopyNewVerServiceCodes(iOrdNo, iRev.ToString)
                CopyNewVerServiceSched(iOrdNo, iRev.ToString)
            End If

            ' The scheduler shows all orders unless the checkbox is fully unchecked, meaning
            ' CheckState 0. The view then jumps to the new start day, and the grid is reloaded so
            ' the item no longer reads as unscheduled.
            PopServScheduler(iOrdNo, Not chkboxShowInfoForAllOrders.CheckState = 0)
            SchedServices.Start = deServFrom.DateTime
            PopServiceItems(iOrdNo)
        Else
            cMsgBoxOK("Ok", ErrStr, "Data Error", False, False)
        End If

    End Sub
    Private Sub btnUpdateSelApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateSelApp.Click

        ' Only appointments whose POCREATED custom field is False can be edited. Once a PO exists,
        ' the assignee and times are fixed.
        If SchedServices.SelectedAppointments(0).CustomFields("POCREATED") = False Then

            Dim MyCommand As New OleDbCommand
            Dim sSQLCmd As String = ""
            Dim UserInfo, SuppInfo As Long
            UserInfo = -1 : SuppInfo = -1
            Dim ErrStr As String = ""
            Dim sFrom, sTo As DateTime
            sFrom = Nothing : sTo = Nothing

            Dim newID As String

            If rgSched.SelectedIndex = 0 Then
                UserInfo = GetID("USERID", "s3STAFF", "FORENAME+' '+SURNAME='" & CheckString(cboxStaffMember.Text) & "'")
                If UserInfo = 0 Then ErrStr = "The Staff Member you have chosen doesn't seem to be valid. Please check and amend."
            Else
                SuppInfo = GetID("SYSID", "s3SUPPLIERS", "sCOMPANYNAME='" & CheckString(cboxSupplier.Text) & "'")
                If SuppInfo = 0 Then ErrStr = "The Supplier you have chosen doesn't seem to be valid. Please check and amend."
            End If

            If ErrStr = "" Then
                sFrom = CDate(Format(deServFrom.DateTime, "dd/MM/yyyy") & " " & cboxFromHr.Text & ":" & cboxFromMin.Text)
                sTo = CDate(Format(deServTo.DateTime, "dd/MM/yyyy") & " " & cboxToHr.Text & ":" & cboxToMin.Text)

                ' True tells CheckAppOK that the appointment already exists.
                ErrStr = CheckAppOK(UserInfo.ToString, SuppInfo.ToString, iOrdNo, sFrom, sTo, True)
            End If

            If ErrStr = "" Then
                btnAddToSchedule.Enabled = False

                Dim mySeed As Long = GetNewSeed(myDad)
                newID = mySeed.ToString

                ' Only the assignee, times, notes and modify stamp change. Both iUSERID and
                ' iSUPPID are set, so switching from staff to supplier writes -1 into the unused
                ' column.
                sSQLCmd = "UPDATE agORDERSERVICESCHED SET "
                sSQLCmd = sSQLCmd & "iUSERID=" & UserInfo.ToString & ","
                sSQLCmd = sSQLCmd & "dFROM='" & Format(sFrom, "MM/dd/yyyy HH:mm").ToString & "',"
                sSQLCmd = sSQLCmd & "dTO='" & Format(sTo, "MM/dd/yyyy HH:mm").ToString & "',"
                sSQLCmd = sSQLCmd & "iMODBY=" & myDad.UserId.ToString & ","
                sSQLCmd = sSQLCmd & "dMODDATE='" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                sSQLCmd = sSQLCmd & "vNOTES='" & CheckString(meServJobNotes.Text) & "',"
                sSQLCmd = sSQLCmd & "iSUPPID=" & SuppInfo.ToString

                ' The form-level mySchedAppID chooses the row and must hold the ID of the
                ' appointment being edited.
                sSQLCmd = sSQLCmd & " WHERE SYSORDERSERVICESCHED=" & mySchedAppID

                MyCommand.Connection = myDad.myOleConnection
                MyCommand.CommandText = sSQLCmd

                Try
                    MyCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error updating the scheduled item.", "Error", False, False)
                End Try

                ' The service code rows are untouched by an update, so only the schedule is copied
                ' to the revision and the services grid is not reloaded.
                PopServScheduler(iOrdNo, Not chkboxShowInfoForAllOrders.CheckState = 0)
                SchedServices.Start = deServFrom.DateTime

                Dim iRev As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
                If iRev <> 0 Then
                    CopyNewVerServiceSched(iOrdNo, iRev.ToString)
                End If
            Else
                cMsgBoxOK("Ok", ErrStr, "Data Error", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "You cannot update this item as it has had a P.O. created for it.", "Information", False, False)
        End If

    End Sub
    Private Sub btnRemoveSelApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveSelApp.Click
        ' Acts only when exactly one appointment is selected; otherwise the click does nothing.
        If SchedServices.SelectedAppointments.Count = 1 Then
            If SchedServices.SelectedAppointments(0).CustomFields("POCREATED") = False Then
                ' Only a result of 1 from the confirmation box goes ahead.
                If cMsgBox("Yes", "No", "This will remove the item and un-schedule it. Are you sure you you want to do this?", "Please Confirm", False, False) = 1 Then
                    ' Order matters here. Both updates find the service code row by its
                    ' SYSORDERSERVICESCHED link, so the flag must be cleared before the second
                    ' statement sets that link to 0.
                    UpdateData("agORDERSERVICECODES", "bSCHEDULED", "'False'", "SYSORDERSERVICESCHED=" & SchedServices.SelectedAppointments(0).CustomFields("ID").ToString)
                    UpdateData("agORDERSERVICECODES", "SYSORDERSERVICESCHED", "0", "SYSORDERSERVICESCHED=" & SchedServices.SelectedAppointments(0).CustomFields("ID").ToString)

                    ' The schedule row is deleted after the code row is released, using the
                    ' appointment's ID custom field as the key.
                    DelData("agORDERSERVICESCHED", "SYSORDERSERVICESCHED=" & SchedServices.SelectedAppointments(0).CustomFields("ID").ToString)

                    Dim iRev As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
                    If iRev <> 0 Then
                        CopyNewVerServiceCodes(iOrdNo, iRev.ToString)
                        CopyNewVerServiceSched(iOrdNo, iRev.ToString)
                    End If

                    ' Removes the appointment from the control directly instead of reloading the
                    ' scheduler; the services grid is then reloaded to show the item as
                    ' unscheduled.
                    SchedServices.SelectedAppointments(0).Delete()

                    PopServiceItems(iOrdNo)
                End If
            Else
                cMsgBoxOK("Ok", "You cannot remove this item as it has had a P.O. created for it.", "Information", False, False)
            End If
        End If
    End Sub
    Private Sub btnRefreshSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSched.Click

        ' Reloads the scheduler with the same all-orders rule as the add and update handlers.
        PopServScheduler(iOrdNo, Not chkboxShowInfoForAllOrders.CheckState = 0)

    End Sub
    Private Sub GridOrdServices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridOrdServices.Click

    End Sub
    Private Sub GridViewOrdServices_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewOrdServices.FocusedRowChanged

        ' Changing the grid row disables Add, because the insert takes its service code from
        ' whichever row is focused at click time.
        btnAddToSchedule.Enabled = False

    End Sub
    Private Sub btnFindServiceItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindServiceItem.Click

        If GridViewOrdServices.FocusedRowHandle >= 0 Then
            ' Looks up the start time of the schedule row linked to the focused service code. An
            ' empty result means the item is not scheduled, and the view stays where it is.
            Dim sVal As String = GetText("agORDERSERVICESCHED", "dFROM", "SYSORDERSERVICECODES=" & GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString)
            If sVal <> "" Then
                SchedServices.Start = CDate(sVal)
            End If
        End If

    End Sub
    Private Sub deServFrom_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deServFrom.EditValueChanged

    End Sub
    Private Sub btnCreatePO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreatePO.Click

        ' PO creation considers only schedule rows assigned to a supplier, meaning iSUPPID greater
        ' than 0. Staff rows carry -1 there.
        If CondRecordCountByField(myDad, "SYSORDERSERVICESCHED", "agORDERSERVICESCHED", "iORDNO=" & iOrdNo & " AND iSUPPID>0") > 0 Then
            Dim bStop As Boolean = False
            Dim sMSG As String = ""

            '### CHECK THAT THERE ARE NO SCHEDULED B4 TODAY ###'
            If bStop = False Then
                ' Any supplier row without a PO that starts at or before now blocks the whole run,
                ' even if other rows are in the future.
                If CondRecordCountByField(myDad, "SYSORDERSERVICESCHED", "agORDERSERVICESCHED", "iORDNO=" & iOrdNo & " AND iSUPPID>0 AND dFROM<='" & Format(Now, "MM/dd/yyyy HH:mm") & "' AND bPOCREATED='False'") > 0 Then
                    bStop = True
                    sMSG = "You cannot create the P.O.'s for this order yet as there are items that are scheduled in the past. Please fix these items and try again."
                End If
            End If

            '### CHECK THAT WE HAVE NOT ALREADY CREATED ALL THE POS ###'
            If bStop = False Then
                ' A count of zero supplier rows without a PO means every PO has been raised
                ' already.
                If CondRecordCountByField(myDad, "SYSORDERSERVICESCHED", "agORDERSERVICESCHED", "iORDNO=" & iOrdNo & " AND iSUPPID>0 AND bPOCREATED='False'") <= 0 Then
                    bStop = True
                    sMSG = "All of the scheduled items have had P.O.'s created for them and cannot be created again."
                End If
            End If

            If bStop = False Then
                If cMsgBox("Yes", "No", "Create P.O's for the Sub Contractor Scheduled Items?", "Please Confirm", False, False) = 1 Then
                    Dim sSQL As String = ""
                    Dim rs1 As New ADODB.Recordset
                    Dim rs2 As New ADODB.Recordset

                    Dim iNewPono As Long = 0
                    Dim iCustid As String
                    ' Maps the logged-in user to a staff SYSID, which is passed as text to each
                    ' AddPOItem call.
                    Dim iUserID As Long = GetID("SYSID", "s3STAFF", "USERid=" & myDad.UserId.ToString)
                    Dim iProcess As String = iUserID.ToString
                    Dim sPoNos As String = ""

                    ' One PO is created per distinct supplier on the order.
                    sSQL = "SELECT DISTINCT iSUPPID FROM agORDERSERVICESCHED WHERE (iORDNO = " & iOrdNo & ") AND (iSUPPID > 0)"
                    rs1.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If rs1.RecordCount > 0 Then
                        rs1.MoveFirst()
                        Do While Not rs1.EOF
                            '### CREATE MAIN PO RECORD ###'
                            myPOValue = 0
                            ' The running PO totals and notes are reset for each supplier. After
                            ' that supplier's lines are added, they are written to its PO header.
                            myPOVAT = 0
                            myPOTotal = 0
                            myPONotes = ""

                            ' The PO customer is the account named by the DEFCUSTCODE constant,
                            ' looked up again on each pass.
                            Dim sDefCustCode As String = GetText("s3ZCONST", "sVAL", "NAME='DEFCUSTCODE'").ToString
                            Dim iDefCust As Long = GetID("SYSID", "s3CUSTOMER", "ACCOUNTNO='" & sDefCustCode & "'")
                            iCustid = iDefCust.ToString

                            ' CreatePOMain returning -1 counts as failure: that supplier gets no
                            ' lines and its number is not reported.
                            iNewPono = CreatePOMain(rs1.Fields("iSUPPID").Value.ToString, iCustid)

                            If iNewPono <> -1 Then
                                sPoNos = sPoNos & iNewPono.ToString & ","
                                ' Uses the supplier's currency, or the home currency when the
                                ' supplier has none (ID 0), and reads that currency's exchange
                                ' rate.
                                Dim currId As Long = GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & rs1.Fields("iSUPPID").Value.ToString)
                                If currId = 0 Then currId = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
                                Dim iCurrRate As Double = GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & currId.ToString, myDad)

                                '### CREATE PO LINES ###'
                                sSQL = "SELECT agORDERSERVICESCHED.dFROM, agORDERSERVICESCHED.dTO, agORDERSERVICESCHED.vNOTES, agORDERSERVICESCHED.iSUPPID, "
                                ' The final right outer join keeps every schedule row for this
                                ' supplier. Stock, supplier-cost and range-costing columns come
                                ' back null when the matching rows are absent.
                                sSQL = sSQL & "agORDERSERVICESCHED.SYSORDERSERVICECODES, agORDERSERVICESCHED.iORDNO, agORDERSERVICECODES.iSTOCKID, agORDERSERVICECODES.rQTY, "
                                sSQL = sSQL & "agORDERSERVICECODES.mLISTPRICE, agORDERSERVICECODES.iRANGEID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSUPPLIERS.sSUPPCODE, "
                                sSQL = sSQL & "s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKRANGECOSTING.SYSID AS RANGEID, "
                                sSQL = sSQL & "agORDERSERVICESCHED.SYSORDERSERVICESCHED "
                                sSQL = sSQL & "FROM s3STOCKRANGECOSTING LEFT OUTER JOIN "
                                sSQL = sSQL & "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID RIGHT OUTER JOIN "
                                sSQL = sSQL & "agORDERSERVICECODES ON s3STOCKRANGECOSTING.sRANGEID = agORDERSERVICECODES.iRANGEID AND "
                                sSQL = sSQL & "s3STOCKRANGECOSTING.sSTOCKID = agORDERSERVICECODES.iSTOCKID LEFT OUTER JOIN "
                                sSQL = sSQL & "s3STOCKDESCRIPTION ON agORDERSERVICECODES.iSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
                                sSQL = sSQL & "agORDERSERVICESCHED ON agORDERSERVICECODES.SYSORDERSERVICECODES = agORDERSERVICESCHED.SYSORDERSERVICECODES "
                                sSQL = sSQL & "WHERE (agORDERSERVICESCHED.iORDNO = " & iOrdNo & ") AND (iSUPPID = " & rs1.Fields("iSUPPID").Value.ToString & ")"

                                ' rs2 is reused for each supplier, so it is closed after every
                                ' pass to allow it to be reopened.
                                rs2.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                                If rs2.RecordCount > 0 Then
                                    rs2.MoveFirst()
                                    Do While Not rs2.EOF
                                        ' Each schedule row becomes one PO line, with the
                                        ' recordset passed positioned on the current row.
                                        AddPOItem(iNewPono, rs1.Fields("iSUPPID").Value.ToString, currId, iCurrRate, iProcess, rs2)
                                        rs2.MoveNext()
                                    Loop

                                    '### UPDATE PO VALUES ###'
                                    UpdateData("s3POMAIN", "pVALUEEXVAT", CStr(myPOValue), "pPONO=" & iNewPono.ToString)
                                    ' The header values are written as CStr text and the notes are
                                    ' quoted. This happens only when the supplier produced at
                                    ' least one line.
                                    UpdateData("s3POMAIN", "pVAT", CStr(myPOVAT), "pPONO=" & iNewPono.ToString)
                                    UpdateData("s3POMAIN", "pTOTAL", CStr(myPOTotal), "pPONO=" & iNewPono.ToString)
                                    UpdateData("s3POMAIN", "pNOTES", "'" & CheckString(myPONotes) & "'", "pPONO=" & iNewPono.ToString)
                                End If
                                rs2.Close()
                            End If

                            rs1.MoveNext()
                        Loop

                    End If
                    rs1.Close()

                    PopServiceItems(iOrdNo)

                    ' Drops the trailing comma from the list. For example, "101,102," becomes
                    ' "101,102" for the message and the alert.
                    sPoNos = Mid(sPoNos, 1, Len(sPoNos) - 1)
                    cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & vbNewLine & "P.O. No's " & sPoNos, "Success", False, False)
                    ' Tells the creator's authorisers that new POs are waiting for them.
                    SendPOAlert(myDad.UserId, "has Created the following PO's(" & sPoNos & ") and are waiting for you to Authorise.")
                End If
            Else
                cMsgBoxOK("Ok", sMSG, "Information", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "There are no scheduled items for Sub Contractors on this order.", "Information", False, False)
        End If

    End Sub
    ''' <summary>
    ''' Finds the purchasing authorisers linked to the creating user through purchasing power and
    ''' sends each one a system alert. Any failure while querying or sending ends with a single
    ''' error message.
    ''' </summary>
    Private Sub SendPOAlert(ByVal myUserID As Long, ByVal myText As String)

        Try
            Dim sSQL As String = ""
            Dim rsAUTH As New ADODB.Recordset

            sSQL = "SELECT s3PURCHASINGAUTH.pUSERID, s3PURCHASINGAUTH.pPOWERID, s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFF_1.FORENAME AS AUTHFORENAME, "
            sSQL = sSQL & "s3STAFF_1.SURNAME AS AUTHSURNAME "
            sSQL = sSQL & "FROM s3STAFF AS s3STAFF_1 RIGHT OUTER JOIN "
            sSQL = sSQL & "s3PURCHASINGAUTH ON s3STAFF_1.USERid = s3PURCHASINGAUTH.pUSERID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STAFF RIGHT OUTER JOIN "
            sSQL = sSQL & "s3PURCHASINGPOWER ON s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID ON "
            sSQL = sSQL & "s3PURCHASINGAUTH.pPOWERID = s3PURCHASINGPOWER.SYSID "
            ' The filter is on the creator's USERid. Each returned row names one authoriser in
            ' pUSERID, so an authoriser listed twice gets two alerts.
            sSQL = sSQL & "WHERE s3STAFF.USERid =" & myUserID.ToString
            rsAUTH.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rsAUTH.RecordCount > 0 Then
                Dim sMsg As String = ""
                rsAUTH.MoveFirst()
                Do While Not rsAUTH.EOF
                    Dim iToUser As Long = rsAUTH.Fields("pUSERID").Value
                    ' The message is the creator's forename and surname followed by the supplied
                    ' text.
                    sMsg = rsAUTH.Fields("FORENAME").Value + " " + rsAUTH.Fields("SURNAME").Value + " " + myText
                    SystemALERT(myDad, iToUser, sMsg)
                    rsAUTH.MoveNext()
                Loop
            End If
            rsAUTH.Close()

        Catch eX As Exception
            cMsgBoxOK("Ok", "There was an Error sending the System Alert Message.", "Error", False, False)
        End Try

    End Sub

End Class
