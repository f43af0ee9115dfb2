' Applies a status the user picks from a lookup grid to the open sales order, in both the database
' and the form. Going LIVE is the longest path: the order must first pass CheckOrderBeforeLive.
' GetDelDates then decides whether the user picks a delivery date ("AVAILABLE") or the order goes
' live with no route ("NOCAPACITY"). Enquiry, pre-order, hold, dead and complete each set status
' and progress, clear routes and dates as needed, log the change and re-lock the form. Form-level
' state ties the steps together (iOrdNo, iOrderStatusID, bRecChanges, bOrderLocked, lblORDSTATID),
' and txtOrdStatus is put back to its old text whenever a change is refused.
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports ADODB


Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Order Status Button Click "
    Private Sub txtOrdStatus_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOrdStatus.ButtonClick
        ' The permission check comes before the wait cursor is set, so refusing access here needs
        ' no cursor reset and changes nothing.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub

        Dim iOrdStatID As Long
        Dim sCanGoLive As String
        Dim sDate As String
        Dim dDate As Date
        Dim sLastStatus As String

        Dim sTemp2 As String

        ' From here on, the early exit at the cancelled lookup and the end of the method both set
        ' the cursor back to the default.
        Cursor.Current = Cursors.WaitCursor
        iOrdStatID = 0
        sCanGoLive = ""
        ' The old status text is captured before the lookup overwrites txtOrdStatus. Every refusal
        ' path uses it to restore the box, and every change-log entry uses it to say what the
        ' status changed from.
        sLastStatus = txtOrdStatus.Text
        sDate = ""
        sTemp2 = ""

        Dim sGoneLive As String

        ' ShowLookupGrid writes the chosen description into txtOrdStatus and returns the ID
        ' column. A return of 0 means no row was chosen, so the method returns without writing
        ' anything.
        iOrdStatID = ShowLookupGrid(myDad, "SELECT SYSID AS ID,sDESCRIPTION AS Status FROM s3ORDERSTATUS ORDER BY sORDER ASC", txtOrdStatus, "Status", "ID", True)
        If iOrdStatID = 0 Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' iOrderStatusID is a form field, so the chosen ID stays set after this handler returns,
        ' even on the paths below that refuse the change.
        iOrderStatusID = iOrdStatID

        ' Any chosen ID other than the live one falls to the Else branch, where each target status
        ' has its own If block.
        If iOrderStatusID = cnstLIVEORDER Then

            ' An empty string means the order may go live. Any other text is the reason it can't,
            ' and the refusal message shows it.
            sCanGoLive = CheckOrderBeforeLive()
            If sCanGoLive = "" Then
                'Ok lets do a look up on the amount of orders that can be fitted onto the dates around this orders postcode.
                sTemp2 = GetDelDates(False, "", "")

                ' The GetDelDates result picks one of three paths. "AVAILABLE" makes the user
                ' choose a delivery date, "NOCAPACITY" sets the order live with no route, and any
                ' other value only restores the old status text.
                If sTemp2 = "AVAILABLE" Then
                    'This kicks in if the system has already calculated a route and delivery date OR if there is no capacity.
                    s3GoLiveDates.myDate = ""
                    ' Clearing lblTempDelDate before the lookup means a cancelled lookup leaves
                    ' sDate empty. Without this, a date left over from an earlier attempt could be
                    ' used.
                    s3GoLiveDates.myID = 0
                    lblTempDelDate.Text = ""
                    ' The date lookup writes the chosen date into lblTempDelDate and returns the
                    ' row's ID, which becomes the route ID label text.
                    lblROUTEID.Text = ShowLookupGrid(myDad, sDelDatesSQL, lblTempDelDate, "Date", "ID", False)
                    sDate = lblTempDelDate.Text
                    If Not sDate = "" Then
                        dDate = CDate(sDate)
                        txtActDelDate.Text = dDate
                        If pCollectDate.Visible Then
                            ' The collection date defaults to 28 days after delivery, so a
                            ' delivery on day 1 of a month gives a collection on day 29.
                            txtCollectDate.Text = dDate.AddDays(28) 'If this is changed to default to the date then need to amend here.
                        End If
                    End If

                    ' Both tests are needed because txtActDelDate can still hold an earlier date
                    ' when the user cancelled the date lookup. In that case sDate is empty, dDate
                    ' was never set, and the Else below refuses the change.
                    If Not txtActDelDate.Text = "" And Not sDate = "" Then
                        ' Routes are scheduled for the chosen date before any status or progress
                        ' is written.
                        OrderSchedRoutes(dDate, False, 0, "")
                        ' SERVICE orders get progress ONORD and all others get APO. If the stored
                        ' status is the hold status, progress is only reset when the order has
                        ' never gone live, so an order that was live before keeps its progress.
                        If Not FixNull(GetText("s3ORDERS", "ORDSTATUS", "SYSID=" & iOrdNo)) = cnstHOLDORDER Then
                            If txtLevel3.Text = "SERVICE" Then
                                UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'"), "SYSID=" & iOrdNo)
                                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                            Else
                                UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='APO'"), "SYSID=" & iOrdNo)
                                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='APO'")
                            End If
                        Else
                            If Not GetBool("GONELIVE", "s3ORDERS", "SYSID=" & iOrdNo, myDad) Then
                                If txtLevel3.Text = "SERVICE" Then
                                    UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'"), "SYSID=" & iOrdNo)
                                    txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                                Else
                                    UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='APO'"), "SYSID=" & iOrdNo)
                                    txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='APO'")
                                End If
                            End If
                        End If

                        'Now check to see if the Gone Live date is null, it SHOULD be, but we know that the dates come back sometimes 2000 something... lets just sort it now.
                        Try
                            ' GONELIVE is read back as text, and "False" or empty counts as never
                            ' live. Only the first time through is the flag set and ORDDATE
                            ' stamped with the current time, so making an order live again keeps
                            ' its first order date.
                            sGoneLive = FixNull(GetText("s3ORDERS", "GONELIVE", "SYSID=" & iOrdNo))
                            If sGoneLive = "False" Or sGoneLive = "" Then
                                UpdateData("s3ORDERS", "GONELIVE", "'True'", "SYSID=" & iOrdNo)
                                UpdateData("s3ORDERS", "ORDDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'", "SYSID=" & iOrdNo)
                            End If
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error setting the GONELIVE field and Order Date.", "Error", False, False)
                        End Try

                        'Keep going
                        UpdateData("s3ORDERS", "ORDSTATUS", GetID("SYSID", "s3ORDERSTATUS", "sCODE='LORD'"), "SYSID=" & iOrdNo)
                        ' The status is written as LORD before ExplodeItems1 runs and before the
                        ' dates are saved.
                        ExplodeItems1(iOrdNo)
                        UpdateData("s3ORDERINFO", "sACTDATE", "'" & Format(CDate(txtActDelDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                        If pCollectDate.Visible = True Then
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(CDate(txtCollectDate.Text), "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                        End If
                        UpdateUserModified()
                        GetUserUpdateInfo()
                        bRecChanges = True
                        ' myStatCode keeps the status text from before this change.
                        myStatCode = sLastStatus
                        ' bRecChanges was just set True, so on this path the change-log entry is
                        ' always written.
                        If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")
                        'Update Back...
                        If myDad.SecClear >= 9 Then
                            bOrderLocked = False
                        Else
                            bOrderLocked = True
                        End If
                        ' bOrderLocked is False only for SecClear 9 or above. A user with
                        ' clearance 8, for example, sees the order locked once it is live.
                        LockOrder(bOrderLocked)

                        ' An alert goes out when IsFirstComOrder returns 1. The two free-of-charge
                        ' flags each raise their own alert code, with the same message text.
                        If IsFirstComOrder(lblCUSTID.Text) = 1 Then
                            GetUserForAlert("NEWCUST", myDad, txtCustName.Text & " Sales Order (SO" & iOrdNo & ") is making their first Sales Order, treat with special care.")
                        End If

                        If bLIVEFOC1 = True Then
                            GetUserForAlert("REQFREE", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                        End If
                        If bLIVEFOC2 = True Then
                            GetUserForAlert("REQNOCROSS", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                        End If
                        ' The filter adds ISNULL(XMLORD,'False')='True', so a null or false flag
                        ' finds no row. Only XML orders get an ORDERACK trigger row keyed by the
                        ' order number.
                        If GetText("s3ORDERS", "XMLORD", "SYSID=" & iOrdNo & " AND ISNULL(XMLORD,'False')='True'") = "True" Then SaveData("s3TRIGGERS", "SYSID,TRIGGERTYPE", iOrdNo & ",'ORDERACK'")


                        ' Display-order emails go only to customer types S or D whose level 2 is
                        ' DISPLAY and level 3 is NORMAL. One mail is sent for each non-empty
                        ' eVALUE in the s3EMAILVALUES rows with eCODE 8.
                        If lblCustType.Text = "S" Or lblCustType.Text = "D" Then
                            If txtLevel2.Text = "DISPLAY" And (txtLevel3.Text = "NORMAL") Then
                                Dim rsTemp As New ADODB.Recordset
                                Try
                                    Dim sEmail As String = ""
                                    Dim sSQL As String = ""
                                    Dim sBody As String = ""
                                    sBody = "'" & txtCustName.Text & "' has just had a Standard Display Order made LIVE. " & vbCrLf & vbCrLf
                                    sBody = sBody & "Order No SO" & iOrdNo & "."
                                    sSQL = "SELECT * FROM s3EMAILVALUES WHERE eCODE=8"
                                    ' A keyset cursor is used so that RecordCount holds a real
                                    ' count. A forward-only ADO cursor reports -1, which would
                                    ' skip the loop.
                                    rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                    If rsTemp.RecordCount > 0 Then
                                        rsTemp.MoveFirst()
                                        Do Until rsTemp.EOF
                                            sEmail = FixNull(rsTemp("eVALUE").Value)
                                            If Not sEmail = "" Then
                                                SendEmail(cnstOrdersEmail, sEmail, "Display Order (" & iOrdNo & ")", sBody, False, Nothing, "")
                                            End If
                                            rsTemp.MoveNext()
                                        Loop
                                    End If
                                Catch ex As Exception
                                Finally
                                    ' Mail errors are swallowed so the status change goes on. The
                                    ' recordset is closed only if it is open, because Open itself
                                    ' may have been what failed.
                                    If rsTemp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTemp.Close()
                                End Try
                            End If
                        End If

                        'Here we check if we need to auto cut any roots for the customer
                        If IsToFollow(iOrdNo.ToString) Then
                            Try
                                ' A failed auto-cut shows a message but does not stop the rest of
                                ' the LIVE steps.
                                AutoCutOrder(iOrdNo.ToString)
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Error auto cutting the follow-on order (SO" & iOrdNo & ").", "Error", False, False)
                            End Try
                        End If

                        ' Prices are refreshed only when bCalcPrices is set. The same rule applies
                        ' on the NOCAPACITY and pre-order paths.
                        If bCalcPrices = True Then RefreshOrderPriceing(False)

                        ' Linked internal orders are passed False here. The hold path passes True.
                        ChangeLinkedInternalOrds(iOrdNo, False, myDad)
                    Else
                        ' This is reached when no delivery date was chosen, usually because the
                        ' date lookup was cancelled. Nothing has been written to the database at
                        ' this point.
                        txtOrdStatus.Text = sLastStatus
                        cMsgBoxOK("Ok", "Cannot set the Status to 'LIVE' until you set an Actual Delivery Date.", "Order Status Problem", False, False)
                    End If
                ElseIf sTemp2 = "NOCAPACITY" Then
                    'Stick it LIVE with no route
                    GetUserForAlert("NOCAPACITY", myDad, myDad.lbluser.Text & " has made Sales Order (SO" & iOrdNo & ") LIVE with No Route Assigned as there is no Capacity, please check.")

                    ' Unlike the dated path, this one always sets progress ONORD, whatever the
                    ' order type. It doesn't schedule routes, set GONELIVE or ORDDATE, add an XML
                    ' trigger or send display emails.
                    UpdateData("s3ORDERS", "ORDSTATUS", GetID("SYSID", "s3ORDERSTATUS", "sCODE='LORD'"), "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'"), "SYSID=" & iOrdNo)
                    ExplodeItems1(iOrdNo)
                    txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ONORD'")
                    ' The actual delivery date is stored as NULL because no route or date was
                    ' assigned.
                    UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & iOrdNo)
                    UpdateUserModified()
                    GetUserUpdateInfo()
                    'Update Back...
                    If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")

                    If myDad.SecClear >= 9 Then
                        bOrderLocked = False
                    Else
                        bOrderLocked = True
                    End If
                    ' The same clearance rule as the dated path decides the lock: SecClear 9 or
                    ' above keeps the order editable.
                    LockOrder(bOrderLocked)

                    If IsFirstComOrder(lblCUSTID.Text) = 1 Then
                        GetUserForAlert("NEWCUST", myDad, txtCustName.Text & " Sales Order (SO" & iOrdNo & ") is making their first Sales Order, treat with special care.")
                    End If

                    If bLIVEFOC1 = True Then
                        GetUserForAlert("REQFREE", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                    End If
                    If bLIVEFOC2 = True Then
                        GetUserForAlert("REQNOCROSS", myDad, GetText("s3CUSTOMER", "NAME", "SYSID=" & lblCUSTID.Text) & " with Sales Order (SO" & iOrdNo & ") requested a free of charge order, please check and amend.")
                    End If

                    If bCalcPrices = True Then RefreshOrderPriceing(False)

                    ' The first change-log entry is written only if bRecChanges was already True.
                    ' Forcing it True here means the "Set the Order Status to LIVE." entry is
                    ' always logged.
                    bRecChanges = True
                    RecChange("Set the Order Status to LIVE.")
                Else
                    'Reset it...
                    txtOrdStatus.Text = sLastStatus
                End If
            Else
                ' The reason from CheckOrderBeforeLive is appended to this message. Nothing has
                ' been written to the database.
                txtOrdStatus.Text = sLastStatus
                cMsgBoxOK("Ok", "Cannot Convert this Order to 'LIVE' as " & sCanGoLive, "Live Order Problem", False, False)
            End If
        Else
            ' Web orders get extra steps when they move back a stage. Each step runs only when
            ' lblORDSTATID holds the matching previous status ID, and updating lblORDSTATID keeps
            ' it in step for the next change.
            If bWebOrder = True Then
                If iOrderStatusID = cnstPREORDER Then 'Changed to Pre-Order from Live-Order
                    ' The label text is compared with a numeric constant through VB's implicit
                    ' conversion. These web blocks don't write ORDSTATUS themselves; the general
                    ' block for the same target status further down also runs and writes it.
                    If lblORDSTATID.Text = cnstLIVEORDER Then
                        UpdateData("s3ORDERS", "LACKSENT", "'False'", "SYSID=" & iOrdNo)
                        UpdateData("s3ORDERS", "ORDPROGRESS", cnstONORDER, "SYSID=" & iOrdNo)
                        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "SYSID=" & cnstONORDER)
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
                        If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")

                    End If
                End If

                ' Going back from pre-order to enquiry resets both LACKSENT and ACKSENT. The
                ' live-to-pre-order step above resets only LACKSENT.
                If iOrderStatusID = cnstENQORDER Then 'Changed to ENQ from PRE-Order
                    If lblORDSTATID.Text = cnstPREORDER Then
                        UpdateData("s3ORDERS", "LACKSENT", "'False'", "SYSID=" & iOrdNo)
                        UpdateData("s3ORDERS", "ACKSENT", "'False'", "SYSID=" & iOrdNo)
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
                        If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")

                    End If
                End If
            End If

            ' Enquiry writes the status and ENQ progress, deletes scheduled routes and clears both
            ' dates. It then unlocks the order whatever the user's clearance.
            If iOrderStatusID = cnstENQORDER Then 'Changed to Enquiry from On-Order
                UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ENQ'"), "SYSID=" & iOrdNo)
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
                If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")
                LockOrder(False)
            End If

            ' Pre-order follows the enquiry steps but sets ONORD progress, always writes the
            ' change log and refreshes prices. For a web order that was live, this runs after the
            ' web block and rewrites ORDPROGRESS.
            If iOrderStatusID = cnstPREORDER Then
                UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ONORD'"), "SYSID=" & iOrdNo)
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
                bRecChanges = True
                myStatCode = sLastStatus
                If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")
                LockOrder(False)
                If bCalcPrices = True Then RefreshOrderPriceing(False)
            End If


            ' Hold leaves progress as it is and locks by clearance. It passes True to
            ' ChangeLinkedInternalOrds, where the LIVE path passes False.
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
                If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")
                If myDad.SecClear >= 9 Then
                    bOrderLocked = False
                Else
                    bOrderLocked = True
                End If
                LockOrder(bOrderLocked)

                'Here we atack up any INTERNAL ORDERS that are linked.
                ChangeLinkedInternalOrds(iOrdNo, True, myDad)
            End If

            ' Dead sets COMP progress and clears routes and dates. ORDSTATUS is written after the
            ' lock decision but before LockOrder is called.
            If iOrderStatusID = cnstDEADORDER Then
                UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='COMP'"), "SYSID=" & iOrdNo)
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
                If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")
                If myDad.SecClear >= 9 Then
                    bOrderLocked = False
                Else
                    bOrderLocked = True
                End If
                UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                LockOrder(bOrderLocked)

            End If

            ' Complete keeps scheduled routes and both dates. Every other non-live status clears
            ' them.
            If iOrderStatusID = cnstCOMPORDER Then

                UpdateData("s3ORDERS", "ORDSTATUS", iOrderStatusID.ToString, "SYSID=" & iOrdNo)
                UpdateData("s3ORDERS", "ORDPROGRESS", GetID("SYSID", "s3ORDERPROGRESS", "oCODE='COMP'"), "SYSID=" & iOrdNo)
                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='COMP'")
                UpdateUserModified()
                GetUserUpdateInfo()
                If bRecChanges Then RecChange("Changed the Order Status from '" & sLastStatus & "' to '" & txtOrdStatus.Text & "'.")
                If myDad.SecClear >= 9 Then
                    bOrderLocked = False
                Else
                    bOrderLocked = True
                End If
                LockOrder(bOrderLocked)

            End If

            ' Blanket orders are refused here and nothing is written, though iOrderStatusID still
            ' holds the blanket ID when the handler returns.
            If iOrderStatusID = cnstBLANKETORDER Then
                txtOrdStatus.Text = sLastStatus
                cMsgBoxOK("Ok", "To Convert an Order to a Blanket Order you must use the 'Conver to Blanket Order' button.", "Information", False, False)
            End If
        End If

        Cursor.Current = Cursors.Default

    End Sub
#End Region

End Class
