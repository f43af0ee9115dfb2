' Applies a status that the user picks for the open sales order, and writes the resulting status,
' progress, dates, routes, lock state and notifications to the database. After an access check and
' a status lookup, going LIVE first runs CheckOrderBeforeLive and then GetDelDates. When dates are
' available, the user picks a delivery date, routes are scheduled, fields are stamped, items are
' exploded and alerts and emails go out, and then IsToFollow decides whether AutoCutOrder runs.
' With no capacity, the order goes live with no date or route. The statuses cnstENQORDER,
' cnstPREORDER, cnstHOLDORDER, cnstDEADORDER and cnstCOMPORDER each have their own block, and all
' blocks share iOrdNo, bRecChanges, bOrderLocked and the form's text boxes.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports s3GlobalBasicCode.s3GBCode

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    'if the order records any changes, set it to TRUE.
    Dim iOrderStatusID As Long
    ''' <summary>
    ''' Read only when an order goes LIVE; when True, a REQFREE alert naming the customer and order
    ''' is raised on both the dated and the no-capacity path.
    ''' </summary>
    Dim bLIVEFOC1 As Boolean
    ''' <summary>
    ''' Read alongside bLIVEFOC1 when going LIVE; when True, a REQNOCROSS alert is raised with the
    ''' same message text as the REQFREE alert.
    ''' </summary>
    Dim bLIVEFOC2 As Boolean

    ''' <summary>
    ''' Applies the status picked from the lookup; on each rejected path it puts the earlier status
    ''' text back into txtOrdStatus so the screen does not show a status that was never written.
    ''' </summary>
    Private Sub btnLUOrderStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUOrderStatus.Click

        Dim dActDelDate As Date
        Dim iID As Long
        Dim sLevel2 As String
        Dim sDelList As String
        Dim bAllowUp As Boolean = False
        Dim OldValue As String
        Dim myDelDate As String
        Dim myOnOrder As String

        ' The access check is keyed on this form's name and the clicked button's name, so a user
        ' without rights gets no lookup and nothing changes.
        bAllowUp = s3GBCode.CanUserAccess(myDad, Name, sender.name, myDad.UserId.ToString, False)
        If bAllowUp = True Then

            Cursor.Current = Cursors.WaitCursor
            iID = 0
            sLevel2 = ""
            ' Taken before the lookup, which is given txtOrdStatus, so that failed paths can
            ' restore the earlier text and RecChange can report the old and new values.
            OldValue = txtOrdStatus.Text()
            sDelList = ""
            myDelDate = ""

            ' Lists status descriptions in sORDER sequence with their SYSID; a returned ID of 0 is
            ' treated as no choice, and the handler then does nothing further.
            iID = ShowLookUp("SELECT sDESCRIPTION,SYSID FROM s3ORDERSTATUS ORDER BY sORDER ASC", "Order Status,ID", txtOrdStatus)
            bAllowUp = (iID <> 0)

            If bAllowUp = True Then ' SET THE PROPER THINGS FROM HERE.

                ' Kept in the form field so that each status block below can compare against the
                ' status constants.
                iOrderStatusID = iID

                If iOrderStatusID = cnstLIVEORDER Then

                    'check if the Order has been Verified.
                    'IF NOT THEN DO NOT EXIT THIS PART OF THE SUB.

                    sLevel2 = CheckOrderBeforeLive()
                    bAllowUp = (sLevel2 = "")
                    If bAllowUp = True Then
                        ' Cleared so that no rows from an earlier attempt remain when the picker
                        ' shows this list.
                        lvAvailDates.Items.Clear()

                        ' Only "AVAILABLE" leads to the date picker and only "NOCAPACITY" to the
                        ' undated LIVE path; any other result silently restores the old status
                        ' text.
                        myDelDate = GetDelDates()
                        If myDelDate = "AVAILABLE" Then

                            'CALL DATE/TIME SELECTOR.
                            s3GBCode.s3GoLiveDates.myDate = ""
                            ' Both picker values are reset before the pick so that a route ID left
                            ' over from an earlier pick is not copied into lblROUTEID.
                            s3GBCode.s3GoLiveDates.myID = 0
                            ' Returns the picked delivery date as text, or an empty string when
                            ' nothing is picked, which leaves the date boxes untouched.
                            sDelList = s3GBCode.DbPickerListViewStruct("Pick a Delivery Date From Below", lvAvailDates, 0)
                            lblROUTEID.Text = s3GoLiveDates.myID
                            'CALL SUB-ROUTINE TO WORK OUT THE DELIVERY RUN.

                            bAllowUp = (sDelList <> "")
                            If bAllowUp = True Then
                                ' Relies on the picker returning text that converts to a Date; the
                                ' same value fills txtActDelDate and later becomes sACTDATE.
                                dActDelDate = sDelList
                                txtActDelDate.Text = dActDelDate
                                If pCollectDate.Visible = True Then
                                    ' The collection date is always set 28 days after the picked
                                    ' delivery date, and only when the collection panel is shown.
                                    txtCollectDate.Text = dActDelDate.AddDays(28)
                                End If
                            End If
                            ' Both the text box and the pick must be non-empty, so an earlier date
                            ' left in txtActDelDate alone does not pass when the pick was
                            ' cancelled.
                            bAllowUp = (txtActDelDate.Text <> "" And sDelList <> "")
                            If bAllowUp = True Then
                                OrderSchedRoutes(dActDelDate, False)

                                'Code to check that, if this is a HOLD order, that the Status is set to something else if now Actual Delivery Age.

                                bAllowUp = (FixNull(GetText("s3ORDERS", "ORDSTATUS", "SYSID=" & iOrdNo)) <> cnstHOLDORDER)
                                If bAllowUp = True Then
                                    ' For an order that is not held, SERVICE orders move to the
                                    ' ONORD progress row and every other level to APO; each code
                                    ' is turned into its SYSID before being written.
                                    If txtLevel3.Text = "SERVICE" Then
                                        UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'").ToString, "SYSID=" & iOrdNo)
                                        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                                    Else
                                        UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='APO'").ToString, "SYSID=" & iOrdNo)
                                        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='APO'")
                                    End If
                                Else
                                    ' A held order only gets a new progress value if it has never
                                    ' gone live; a held order that was live before keeps its
                                    ' progress.
                                    bAllowUp = (s3GBCode.GetBool("GONELIVE", "s3ORDERS", "SYSID=" & iOrdNo, myDad) = False)
                                    If bAllowUp = True Then
                                        'MOVING FROM HOLD TO LIVE = SERVICE @ APO.
                                        If txtLevel3.Text = "SERVICE" Then
                                            UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'").ToString, "SYSID=" & iOrdNo)
                                            txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                                        Else
                                            UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='APO'").ToString, "SYSID=" & iOrdNo)
                                            txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='APO'")
                                        End If
                                    End If
                                End If
                                Try
                                    ' GONELIVE is treated as not yet set when it reads "False" or
                                    ' is empty, so ORDDATE is stamped with the current time only
                                    ' on the first go-live and not when an order returns to LIVE.
                                    myOnOrder = FixNull(GetText("s3ORDERS", "GONELIVE", "SYSID=" & iOrdNo))
                                    If myOnOrder = "False" Or myOnOrder = "" Then
                                        UpdateData("s3ORDERS", "GONELIVE", "'True'", "SYSID=" & iOrdNo)
                                        ' The timestamp is written as a quoted month/day/year text
                                        ' with a 24-hour time, placed straight into the update
                                        ' value.
                                        UpdateData("s3ORDERS", "ORDDATE", "'" & Format(Now(), "MM/dd/yyyy HH:mm:ss") & "'", "SYSID=" & iOrdNo)
                                    End If
                                Catch ex As Exception
                                    ' A failure here is reported, but the go-live continues with
                                    ' the status update below.
                                    s3GBCode.cMsgBoxOK("Ok", "Error setting the GONELIVE field and Order Date.", "Error", False, False)
                                End Try
                                ' The LIVE status is written by looking up the SYSID of the status
                                ' row coded LORD, not from iOrderStatusID.
                                UpdateData("s3ORDERS", "ORDSTATUS", GetID("SYSID", "s3ORDERSTATUS", "sCODE='LORD'").ToString, "SYSID=" & iOrdNo)
                                '1.8.3496.4994
                                'CHANGE THE EXPLOSION

                                ExplodeItems1(iOrdNo)

                                ' Stored from the text box filled at the pick, formatted as a
                                ' quoted month/day/year date without time.
                                UpdateData("s3ORDERINFO", "sACTDATE", "'" & Format(CDate(txtActDelDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                                If pCollectDate.Visible = True Then
                                    UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(CDate(txtCollectDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                                End If
                                UpdateUserModified()
                                GetUserUpdateInfo()
                                ' The change is only logged when bRecChanges is already True; the
                                ' LIVE entry further down sets it to True first.
                                If bRecChanges = True Then
                                    RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                                End If

                                ' Users with clearance 9 or above leave the order unlocked after
                                ' going live; everyone else gets it locked.
                                If myDad.SecClear >= 9 Then
                                    bOrderLocked = False
                                Else
                                    bOrderLocked = True
                                End If

                                LockOrder(bOrderLocked)

                                'SEND EMAIL TO THE USERS TELLING THEM THAT THEY'VE GOT A NEW CUSTOMER CAPABLE OF ORDERING.
                                If IsFirstComOrder(lblCUSTID.Text) = 1 Then
                                    'CODE TO SEND THE EMAIL TO RELEVANT USERS.
                                    's3ALERTS   : GETTABLENAME, GETFIELDNAME, GETDESCRIPTION.
                                    's3USERALERTS: USERID, ALERTID.
                                    s3GBCode.GetUserForAlert("NEWCUST", myDad, txtCustName.Text & " Sales Order (SO" & iOrdNo & ") is making their first Sales Order, treat with special care.")
                                End If

                                If bLIVEFOC1 = True Then
                                    s3GBCode.GetUserForAlert("REQFREE", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                                End If
                                If bLIVEFOC2 = True Then
                                    s3GBCode.GetUserForAlert("REQNOCROSS", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                                End If

                                ' The extra ISNULL filter means that the row is found, and "True"
                                ' returned, only when XMLORD is set, so unflagged or NULL orders
                                ' never add a trigger.
                                If GetText("s3ORDERS", "XMLORD", "SYSID=" & iOrdNo & " AND ISNULL(XMLORD,'False')='True'") = "True" Then
                                    'this is an XML order, and so needs to have an acknowledgement sent to it.
                                    'ADD THIS ORDER NUMBER TO A TRIGGER TABLE.... s3TRIGGERS
                                    SaveData("s3TRIGGERS", "SYSID,TRIGGERTYPE", iOrdNo & ",'ORDERACK'")
                                End If

                                ' Only customer types S or D with a DISPLAY / NORMAL order send
                                ' the email; one email goes to each non-empty eVALUE in the
                                ' s3EMAILVALUES rows with eCODE 8.
                                If lblCustType.Text = "S" Or lblCustType.Text = "D" Then
                                    If txtLevel2.Text = "DISPLAY" And txtLevel3.Text = "NORMAL" Then
                                        'standard order type.....
                                        Dim myRS As New Recordset
                                        Try
                                            Dim sEmailAdd As String = ""
                                            Dim sSQL As String = ""
                                            Dim bodyText As String = ""

                                            bodyText = "'" & txtCustName.Text & "' has just had a Standard Display Order made LIVE. " & vbNewLine & vbNewLine
                                            bodyText = bodyText & "Order No SO" & iOrdNo & "."

                                            'SELECT USER EMAIL ADDRESS TO SEND EMAIL TO.

                                            sSQL = "SELECT * FROM s3EMAILVALUES WHERE eCODE=8"
                                            ' A keyset cursor is used so that RecordCount is
                                            ' filled before the loop.
                                            myRS.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)

                                            If myRS.RecordCount > 0 Then
                                                myRS.MoveFirst()

                                                Do While myRS.EOF = False
                                                    sEmailAdd = FixNull(myRS("eVALUE").Value)
                                                    If sEmailAdd <> "" Then
                                                        'SEND EMAIL TO A USER.
                                                        SendEmail(cnstOrdersEmail, sEmailAdd, "Display Order (" & iOrdNo & ")", bodyText, False, Nothing, "")
                                                    End If
                                                    myRS.MoveNext()
                                                Loop
                                            End If
                                        Catch ex As Exception

                                        Finally
                                            ' The recordset is closed only if it opened, so a
                                            ' failed Open does not raise a second error here.
                                            If myRS.State <> ObjectStateEnum.adStateClosed Then
                                                myRS.Close()
                                            End If
                                        End Try
                                    End If
                                End If

                                'HAVE SOME PART OF THIS SCRIPT TO CHECK THE ORDER STATUS AND 'AUTOCUT'
                                'PLACE THE ORDER ON THE WAREHOUSE.
                                If IsToFollow(iOrdNo) = True Then
                                    Try
                                        AutoCutOrder(iOrdNo)
                                    Catch ex As Exception
                                        cMsgBoxOK("Ok", "Error auto cutting the follow-on order (SO" & iOrdNo & ").", "Error", False, False)
                                    End Try
                                End If
                                If bCalcPrices = True Then
                                    RefreshOrderPriceing(False)
                                End If
                                ' Forced to True so that the LIVE entry below is always logged,
                                ' even if change recording was off before this.
                                bRecChanges = True
                                RecChange("Set the Order Status to LIVE.")
                                ' Called with False here, whereas the hold path passes True, so
                                ' linked internal orders follow the order out of or into the held
                                ' state.
                                ChangeLinkedInternalOrds(iOrdNo, False, myDad)

                            Else
                                ' Reached when the picker was cancelled or returned no date; the
                                ' order stays at its previous status in the database.
                                txtOrdStatus.Text = OldValue
                                cMsgBoxOK("Ok", "Cannot set the Status to 'LIVE' until you set an Actual Delivery Date.", "Order Status Problem", False, False)

                            End If
                        ElseIf myDelDate = "NOCAPACITY" Then

                            ' The undated path alerts NOCAPACITY users first, then sets status
                            ' LORD and progress ONORD, explodes the items and clears sACTDATE; it
                            ' does not stamp GONELIVE, queue an XML trigger, send the display
                            ' email or auto-cut.
                            GetUserForAlert("NOCAPACITY", myDad, myDad.lbluser.Text & " has made Sales Order (SO" & iOrdNo & ") LIVE with No Route Assigned as there is no Capacity, please check.")
                            UpdateData("s3ORDERS", "ORDSTATUS", GetID("SYSID", "s3ORDERSTATUS", "sCODE='LORD'").ToString, "SYSID=" & iOrdNo)
                            UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'").ToString, "SYSID=" & iOrdNo)
                            'Queries the detail table and populates the ITEMSTATUS table.
                            '1.8.3496.4994
                            'CHANGE THE EXPLOSION

                            ExplodeItems1(iOrdNo)

                            txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                            ' The delivery date is stored as NULL because no route or date was
                            ' chosen; the collection date is left as it was.
                            UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
                            UpdateUserModified()
                            GetUserUpdateInfo()

                            If bRecChanges = True Then
                                RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                            End If

                            ' The same clearance rule as the dated path: 9 or above leaves the
                            ' order unlocked.
                            If myDad.SecClear >= 9 Then
                                bOrderLocked = False
                            Else
                                bOrderLocked = True
                            End If

                            LockOrder(bOrderLocked)

                            'SEND EMAIL TO THE USERS TELLING THEM THAT THEY'VE GOT A NEW CUSTOMER CAPABLE OF ORDERING.
                            If IsFirstComOrder(lblCUSTID.Text) = 1 Then
                                'CODE TO SEND THE EMAIL TO RELEVANT USERS.
                                's3ALERTS   : GETTABLENAME, GETFIELDNAME, GETDESCRIPTION.
                                's3USERALERTS: USERID, ALERTID.
                                s3GBCode.GetUserForAlert("NEWCUST", myDad, txtCustName.Text & " Sales Order (SO" & iOrdNo & ") is making their first Sales Order, treat with special care.")
                            End If

                            If bLIVEFOC1 = True Then
                                s3GBCode.GetUserForAlert("REQFREE", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                            End If
                            If bLIVEFOC2 = True Then
                                s3GBCode.GetUserForAlert("REQNOCROSS", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                            End If

                            If bCalcPrices = True Then
                                RefreshOrderPriceing(False)
                            End If
                            bRecChanges = True
                            RecChange("Set the Order Status to LIVE.")
                        Else
                            txtOrdStatus.Text = OldValue
                        End If
                    Else
                        txtOrdStatus.Text = OldValue
                        ' Shows the reason text returned by CheckOrderBeforeLive after restoring
                        ' the old status text.
                        cMsgBoxOK("Ok", "Cannot Convert this Order to 'LIVE' as " & sLevel2, "Live Order Problem", False, False)
                    End If

                Else
                    ' Web orders get extra reversal steps when stepping back one stage; the
                    ' general status blocks below still run afterwards for the same status.
                    If bWebOrder = True Then
                        'if Web Order check what status it is first before allowing the reversion or the dropping of status.
                        If iOrderStatusID = cnstPREORDER Then
                            ' lblORDSTATID holds the status the order had before this pick, so
                            ' this step runs only when a web order drops from LIVE to pre-order.
                            If lblORDSTATID.Text = cnstLIVEORDER Then
                                ' Resetting LACKSENT on this drop means the flag no longer shows
                                ' as sent after the order leaves LIVE.
                                UpdateData("s3ORDERS", "LACKSENT", "'False'", "SYSID=" & iOrdNo)
                                UpdateData("s3ORDERS", "ORDPROGRESS", cnstONORDER, "SYSID=" & iOrdNo)
                                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "SYSID=" & cnstONORDER)
                                ' lblORDSTATID is updated only in these web reversal steps, so a
                                ' later pick compares against the status set here.
                                lblORDSTATID.Text = iOrderStatusID
                                ' The scheduled routes and the delivery and collection dates are
                                ' cleared, because a pre-order has no delivery run.
                                DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdNo)
                                txtActDelDate.Text = ""

                                If pCollectDate.Visible = True Then
                                    txtCollectDate.Text = ""
                                    UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                                End If
                                UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
                                UpdateUserModified()
                                GetUserUpdateInfo()
                                If bRecChanges = True Then
                                    RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                                End If
                            End If
                        End If
                        If iOrderStatusID = cnstENQORDER Then
                            ' Runs only when a web order drops from pre-order to enquiry; ACKSENT
                            ' and LACKSENT are both reset.
                            If lblORDSTATID.Text = cnstPREORDER Then
                                UpdateData("s3ORDERS", "LACKSENT", "'False'", "SYSID=" & iOrdNo)
                                UpdateData("s3ORDERS", "ACKSENT", "'False'", "SYSID=" & iOrdNo)
                                ' The cnstENQ progress ID is written directly, and its description
                                ' is read back by SYSID for display.
                                UpdateData("s3ORDERS", "ORDPROGRESS", cnstENQ, "SYSID=" & iOrdNo)
                                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "SYSID=" & cnstENQ)
                                lblORDSTATID.Text = iOrderStatusID
                                DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdNo)
                                txtActDelDate.Text = ""
                                If pCollectDate.Visible = True Then
                                    txtCollectDate.Text = ""
                                    UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                                End If
                                UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
                                UpdateUserModified()
                                GetUserUpdateInfo()
                                If bRecChanges = True Then
                                    RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                                End If
                            End If
                        End If
                    End If

                    ' The enquiry block writes the status ID picked, sets progress to the ENQ row,
                    ' clears routes and dates, and always unlocks the order whatever the user's
                    ' clearance.
                    If iOrderStatusID = cnstENQORDER Then
                        'unlock order. -  enquiry
                        UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                        UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ENQ'").ToString, "SYSID=" & iOrdNo)
                        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ENQ'")
                        DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdNo)
                        txtActDelDate.Text = ""
                        If pCollectDate.Visible = True Then
                            txtCollectDate.Text = ""
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                        End If
                        UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
                        UpdateUserModified()
                        GetUserUpdateInfo()
                        If bRecChanges = True Then
                            RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                        End If
                        LockOrder(False)
                    End If

                    ' The pre-order block mirrors enquiry but sets progress to ONORD and refreshes
                    ' prices when bCalcPrices is set; for web orders dropping from LIVE, this
                    ' overwrites the progress written above with the ONORD row.
                    If iOrderStatusID = cnstPREORDER Then
                        'unlock order.
                        UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                        UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'").ToString, "SYSID=" & iOrdNo)
                        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                        DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdNo)
                        txtActDelDate.Text = ""
                        If pCollectDate.Visible = True Then
                            txtCollectDate.Text = ""
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                        End If
                        UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
                        UpdateUserModified()
                        GetUserUpdateInfo()
                        If bRecChanges = True Then
                            RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                        End If
                        LockOrder(False)
                        If bCalcPrices = True Then
                            RefreshOrderPriceing(False)
                        End If
                    End If

                    ' Hold keeps the current progress, clears routes and both dates, locks the
                    ' order unless the user's clearance is 9 or more, and passes True to
                    ' ChangeLinkedInternalOrds.
                    If iOrderStatusID = cnstHOLDORDER Then
                        UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)

                        DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdNo)
                        txtActDelDate.Text = ""
                        If pCollectDate.Visible = True Then
                            txtCollectDate.Text = ""
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                        End If
                        UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)

                        UpdateUserModified()
                        GetUserUpdateInfo()
                        If bRecChanges = True Then
                            RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                        End If

                        If myDad.SecClear >= 9 Then
                            bOrderLocked = False
                        Else
                            bOrderLocked = True
                        End If

                        LockOrder(bOrderLocked)
                        ChangeLinkedInternalOrds(iOrdNo, True, myDad)

                    End If

                    ' Dead orders get progress COMP and cleared routes and dates; the status
                    ' itself is written only after the lock state has been worked out.
                    If iOrderStatusID = cnstDEADORDER Then
                        'set the order process = "COMP"
                        UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='COMP'").ToString, "SYSID=" & iOrdNo)
                        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='COMP'")
                        DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdNo)
                        txtActDelDate.Text = ""
                        If pCollectDate.Visible = True Then
                            txtCollectDate.Text = ""
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                        End If
                        UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
                        UpdateUserModified()
                        GetUserUpdateInfo()
                        If bRecChanges = True Then
                            RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                        End If

                        If myDad.SecClear >= 9 Then
                            bOrderLocked = False
                        Else
                            bOrderLocked = True
                        End If
                        UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                        LockOrder(bOrderLocked)
                    End If

                    ' Complete sets status and progress COMP, but unlike dead it keeps routes and
                    ' dates in place, then applies the clearance-based lock.
                    If iOrderStatusID = cnstCOMPORDER Then
                        UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                        UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='COMP'").ToString, "SYSID=" & iOrdNo)
                        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='COMP'")
                        UpdateUserModified()
                        GetUserUpdateInfo()
                        If bRecChanges = True Then
                            RecChange("Changed the Order Status from '" & OldValue & "' to '" & txtOrdStatus.Text & "'.")
                        End If

                        If myDad.SecClear >= 9 Then
                            bOrderLocked = False
                        Else
                            bOrderLocked = True
                        End If
                        LockOrder(bOrderLocked)
                    End If
                End If
            End If
            ' Restores the cursor after any path that got past the access check; a user without
            ' access never changed it.
            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when both reason IDs on the order's s3ORDERTYPE row map to fCODE TOFOLL;
    ''' any lookup error gives False, so the order is not cut.
    ''' </summary>
    Private Function IsToFollow(ByVal myOrdNo As String) As Boolean
        IsToFollow = False

        Dim myFoc1 As String 'FoC Reason
        Dim myFoc2 As String 'Cross Hire Reason
        Dim FOC1code As String 'FoC Reason
        Dim FOC2code As String 'Cross Hire Reason

        Try
            ' Each reason ID is read as text and placed into the SYSID filter of the reason
            ' lookup, so a missing reason gives a code that cannot equal TOFOLL.
            myFoc1 = GetID("sReason1", "s3ORDERTYPE", "sORDID=" & myOrdNo).ToString
            myFoc2 = GetID("sReason2", "s3ORDERTYPE", "sORDID=" & myOrdNo).ToString
            FOC1code = GetText("s3ORDERFOCREASONS", "fCODE", "SYSID=" & myFoc1)
            FOC2code = GetText("s3ORDERFOCREASONS", "fCODE", "SYSID=" & myFoc2)
            If FOC1code = "TOFOLL" And FOC2code = "TOFOLL" Then
                IsToFollow = True
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Marks the order cut, flags sWTOPORD on each detail line whose stock type code is 14, and
    ''' then moves progress to the IBAY row.
    ''' </summary>
    Private Sub AutoCutOrder(ByVal myOrdNo As String)

        ' ORDCUT is written before the detail query, so it stays set even if the query below fails
        ' and the caller reports the error.
        UpdateData("s3ORDERS", "ORDCUT", "'True'", "SYSID=" & myOrdNo)

        Dim mySQL As String = ""
        Dim myRS As New Recordset

        mySQL = "SELECT s3ORDERDETAIL.sITEM, s3STOCKDESCRIPTION.sOURCODE, s3STOCKTYPES.sTYPECODE, s3ORDERDETAIL.SYSID "
        mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        mySQL = mySQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
        ' The WHERE on sTYPECODE drops detail rows with no matching stock type, so here the right
        ' outer joins return only lines that have a type with code 14.
        mySQL = mySQL & "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKTYPES.sTYPECODE = 14)"
        ' The Open sits outside the Try, so an error here goes straight to the caller's handler at
        ' the go-live step.
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)
        Try
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While myRS.EOF = False
                    ' Each matching detail row is updated on its own by its SYSID; rows of other
                    ' stock types are left as they are.
                    UpdateData("s3ORDERDETAIL", "sWTOPORD", "'True'", "SYSID=" & myRS("SYSID").Value.ToString)
                    myRS.MoveNext()
                Loop
            End If
        Finally
            If myRS.State <> ObjectStateEnum.adStateClosed Then
                myRS.Close()
            End If
        End Try

        Dim myPro As String
        ' The IBAY progress SYSID is looked up once, then used both to write ORDPROGRESS and to
        ' read back the description shown in txtOrdProgress.
        myPro = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='IBAY'").ToString

        UpdateData("s3ORDERS", "ORDPROGRESS", myPro, "SYSID=" & myOrdNo)
        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "SYSID=" & myPro)

    End Sub

End Class
