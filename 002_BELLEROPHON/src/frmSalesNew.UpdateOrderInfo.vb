Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"

    Dim iContactPersonID As Long
    Dim iDefRangeID As Long
    Dim iDefCarcassID As Long
    Dim iDefWorktopID As Long
    Dim iDefHandleID As Long
    Dim iDefDrawerHandleID As Long
    Dim iSourceMasterID As Long
    Dim iSourceDetailID As Long
    Dim iPaymentMethodID As Long
    Dim iCustAgeID As Long
    Dim iFOC1ID As Long
    Dim iFOC2ID As Long

#End Region

    ''' <summary>
    ''' Saves every field of the order screen into s3ORDERINFO, s3ORDERTYPE and s3ORDERS. It then
    ''' raises free-order alerts and explodes default handles on live orders.
    ''' </summary>
    Private Sub btnUpdateInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateInfo.Click

        ' Nothing is checked or saved unless the user has access to this button on this form.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then

            Dim myError As ORDERERROR = CheckOrderForErrors()

            If myError.bERROR = True Then
                ' "Item Error" gets its own message. Any other description names the missing
                ' field.
                If myError.ERRORDESC = "Item Error" Then
                    cMsgBoxOK("Ok", _
                            "There are still Invalid Items on this Order. Please check before trying to Save.", _
                            "Order Error", False, False)
                Else
                    cMsgBoxOK("Ok", _
                            "You must Enter a " & myError.ERRORDESC & " before you can Save the Order.", _
                            "Order Error", False, False)
                End If
            End If

            If myError.bERROR = False Then

                ' Each UpdateData call stands alone, so an exception part way through leaves every
                ' earlier column saved and the later ones untouched. The user only sees the
                ' generic error message.
                Try
                    ' The save proceeds only when the dialog returns 1.
                    If cMsgBox("Yes", "No", "Update the Order Information?", _
                    "Confirm Update", False, False) = 1 Then

                        ' "NULL" is passed unquoted so that the column becomes SQL NULL. Text and
                        ' date values are wrapped in single quotes instead.
                        Dim sNull As String = "NULL"
                        Dim SaveDate As String = sNull
                        Dim ReqDelDate As String = sNull
                        Dim ReqAppDate As String = sNull
                        Dim ContactID As String = iContactPersonID.ToString
                        Dim DefHandleID As String = iDefHandleID.ToString
                        Dim DefDrawHandleID As String = iDefDrawerHandleID.ToString
                        Dim SourceMasterID As String = iSourceMasterID.ToString
                        Dim SourceDetailID As String = iSourceDetailID.ToString
                        Dim PayID As String = iPaymentMethodID.ToString
                        Dim CustAgeID As String = iCustAgeID.ToString
                        Dim CustBudget As String = sNull
                        Dim Level5ID As String = iLevel5ID.ToString
                        Dim FOC1ID As String = iFOC1ID.ToString
                        Dim FOC2ID As String = iFOC2ID.ToString
                        Dim strLinkOrder As String = sNull
                        Dim theDate As Date

                        '' need to validate remainder of form first, then save info.
                        '' Now go ahead and save the info...
                        'Check to see if the record exists yet...if no add this as a new info record for the order...
                        If CheckRecordExists("s3ORDERINFO", "sORDERID=" & iOrdNo) = False Then
                            ' The info row must exist before any of the updates below, because
                            ' they all filter on sORDERID. It is created with a fresh seed ID, and
                            ' the order number is then set by a second update.
                            Dim newID As Long = GetNewSeed(myDad)
                            Dim iSysId As String = newID.ToString
                            SaveData("s3ORDERINFO", "SYSID", iSysId)
                            UpdateData("s3ORDERINFO", "sORDERID", iOrdNo, "SYSID=" & iSysId)
                        End If

                        '' SALES
                        If Not iSalesPersonID = Nothing Then
                            ' A Long compared with Nothing tests for 0, so the sales person is
                            ' saved only when one was picked.
                            UpdateData("s3ORDERINFO", "sSALES", iSalesPersonID.ToString, "sORDERID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Sales Person.")
                            End If
                            ' reset the ID..so it doesnt try and amend this every time its saved
                            iSalesPersonID = Nothing
                        End If

                        '' CONTACT PERSON
                        If txtContactPerson.Text = "" Then
                            ' An empty box clears the column to NULL even if an ID is still held.
                            ContactID = sNull

                        End If
                        ' A column is written only when a new ID was picked or the box was
                        ' emptied, so an untouched field keeps its stored value. iContactPersonID
                        ' is not reset afterwards, so a picked contact is written again on every
                        ' later save.
                        If iContactPersonID <> 0 Or txtContactPerson.Text = "" Then
                            UpdateData("s3ORDERINFO", "sCONTACT", ContactID, "sORDERID=" & iOrdNo)

                        End If

                        '' WORKTOP
                        If iDefWorktopID <> 0 Or txtDefWorktop.Text = "" Then
                            ' The worktop ID is sent as it stands, with no NULL substitution. An
                            ' emptied worktop box therefore writes 0, not NULL.
                            UpdateData("s3ORDERINFO", "sDEFWTOP", iDefWorktopID.ToString, "sORDERID=" & iOrdNo)
                            If bRecChanges = True Then
                                ' The change is logged only when the text really differs from the
                                ' last saved worktop.
                                If Not sOrderWtop = txtDefWorktop.Text Then
                                    RecChange("Changed the Default Worktop.")
                                    'reset the hidden field sordwtop
                                    sOrderWtop = txtDefWorktop.Text
                                End If
                            End If

                            'reset the ID..so it doesnt try and update this every time its saved
                            iDefWorktopID = Nothing
                        End If

                        '' DELIVERY DATE
                        If Not txtDelDate.Text = "" Then
                            'check that a date has been entered...
                            theDate = CDate(txtDelDate.Text) ' this is already entered as a verified date in the text field
                            ' Dates are sent month first as 'MM/dd/yyyy', whatever culture CDate
                            ' used to read the box.
                            ReqDelDate = "'" & Format(theDate, "MM/dd/yyyy").ToString & "'"
                        End If
                        ' This always runs, so an empty delivery date box clears the stored date
                        ' to NULL.
                        UpdateData("s3ORDERINFO", "sREQDELDATE", ReqDelDate, "sORDERID=" & iOrdNo)

                        ' CUSTOMER REFERENCE
                        UpdateData("s3ORDERINFO", "sCUSTREF", "'" & CheckString(txtCustRef.Text) & "'", "sORDERID=" & iOrdNo)

                        ' CUSTOMER RANGE
                        If iDefRangeID <> 0 Or txtDefRange.Text = "" Then
                            ' A True result means items from another catalogue are on the order.
                            ' The range change is then refused, and the ID and box are restored
                            ' from the stored value.
                            If checkOrderRanges(iDefRangeID, iOrdNo) = False Then
                                UpdateData("s3ORDERINFO", "sDEFRANGE", iDefRangeID.ToString, "sORDERID=" & iOrdNo)

                                If bRecChanges = True Then
                                    RecChange("Changed the Default Range.")
                                End If
                                'reset the ID..so it doesnt try and update this every time its saved
                                iDefRangeID = Nothing

                            Else
                                cMsgBoxOK("OK", "Items of another catalogue are on this order so you cannot change the default range.", "Default Range Change Prevented", True, True)
                                'cancel the change
                                iDefRangeID = GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & iOrdNo)
                                txtDefRange.Text = GetText("S3RANGES", "RRANGENAME", "SYSID = " & iDefRangeID)

                            End If

                        End If

                        ' This reload runs after both branches and overrides the reset above.
                        ' Whenever a range is stored, iDefRangeID is left non-zero, so the next
                        ' save enters the range block again, rewrites the range and logs the
                        ' change again when bRecChanges is True.
                        iDefRangeID = GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & iOrdNo)
                        txtDefRange.Text = GetText("S3RANGES", "RRANGENAME", "SYSID = " & iDefRangeID)

                        ' CUSTOMER CARCASS
                        If Not iDefCarcassID = Nothing Or txtDefCarcass.Text = "" Then
                            UpdateData("s3ORDERINFO", "sDEFCARC", iDefCarcassID.ToString, "sORDERID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Default Carcass.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iDefCarcassID = Nothing
                        End If

                        '' DEFAULT DOOR HANDLE
                        If txtDefHandle.Text = "" Then
                            DefHandleID = sNull
                        End If
                        If iDefHandleID <> 0 Or txtDefHandle.Text = "" Then
                            ' first update order info
                            UpdateData("s3ORDERINFO", "sDEFHANDLE", DefHandleID, "sORDERID=" & iOrdNo)
                            If bRecChanges = True Then
                                If Not sOrderDoorHandle = txtDefHandle.Text Then
                                    RecChange("Changed the Default Door Handle.")
                                    ' reset the hidden field sOrderDoorHandle
                                    sOrderDoorHandle = txtDefHandle.Text
                                End If
                            Else
                                ' When change recording is off, the new default door handle is
                                ' pushed onto every detail line that already carries a handle.
                                ' Lines with a handle of 0 or NULL stay without one. When
                                ' recording is on, only the order info is changed here.
                                UpdateData("s3ORDERDETAIL", "sHANDLE", DefHandleID, "sHANDLE <> 0 AND sHANDLE IS NOT NULL AND sORDERID=" & iOrdNo)
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iDefHandleID = Nothing
                            ' The item list is reloaded so that handles copied onto detail lines
                            ' show at once.
                            GetOrderItems()
                        End If

                        '' DEFAULT DRAWER HANDLE
                        If txtDefDrawerHandle.Text = "" Then
                            DefDrawHandleID = sNull
                        End If
                        If iDefDrawerHandleID <> 0 Or txtDefDrawerHandle.Text = "" Then

                            ' first update order info
                            UpdateData("s3ORDERINFO", "sDEFDRAWER", DefDrawHandleID, "sORDERID=" & iOrdNo)
                            ' check if changes are allowed...no changes on no worktop versions etc....
                            If bRecChanges = True Then
                                If Not sOrderDrawerHandle = txtDefDrawerHandle.Text Then
                                    RecChange("Changed the Default Drawer Handle.")
                                    ' reset the hidden field sOrderDrawerHandle
                                    sOrderDrawerHandle = txtDefDrawerHandle.Text
                                End If
                            Else
                                ' The same rule applies to drawers: only detail lines that already
                                ' have a non-zero drawer handle are overwritten with the new
                                ' default, and only when change recording is off.
                                UpdateData("s3ORDERDETAIL", "sDRAWER", DefDrawHandleID, "sDRAWER <> 0 AND sDRAWER IS NOT NULL AND sORDERID=" & iOrdNo)
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iDefDrawerHandleID = Nothing
                            GetOrderItems()
                        End If

                        '' SOURCE MASTER
                        If txtSourceMaster.Text = "" Then
                            SourceMasterID = sNull
                        End If
                        If iSourceMasterID <> 0 Or txtSourceMaster.Text = "" Then
                            UpdateData("s3ORDERINFO", "sSOURCEMASTER", SourceMasterID, "sORDERID=" & iOrdNo)
                        End If

                        '' SOURCE DETAIL
                        If txtSourceDetail.Text = "" Then
                            SourceDetailID = sNull
                        End If
                        If iSourceDetailID <> 0 Or txtSourceDetail.Text = "" Then
                            UpdateData("s3ORDERINFO", "sSOURCEDETAIL", SourceDetailID, "sORDERID=" & iOrdNo)

                        End If

                        ' PAYMENT METHOD
                        If txtPaymentMethod.Text = "" Then
                            PayID = sNull
                        End If
                        If iPaymentMethodID <> 0 Or txtPaymentMethod.Text = "" Then
                            UpdateData("s3ORDERINFO", "SYSORDERPAYMENTMETHOD", PayID, "sORDERID=" & iOrdNo)
                        End If

                        ' CUSTOMER AGE
                        If txtCustAge.Text = "" Then
                            CustAgeID = sNull
                        End If
                        If iCustAgeID <> 0 Or txtCustAge.Text = "" Then
                            UpdateData("s3ORDERINFO", "sAGE", CustAgeID, "sORDERID=" & iOrdNo)
                        End If

                        ' BUDGET - rem no checks....
                        If Not txtCustBudget.Text = "" Then
                            ' No numeric check is made here. Apostrophes are doubled so the text
                            ' stays one SQL literal: it's becomes 'it''s'.
                            CustBudget = "'" & Replace(txtCustBudget.Text, "'", "''") & "'"

                        End If
                        UpdateData("s3ORDERINFO", "sBUDGET", CustBudget, "sORDERID=" & iOrdNo)

                        '' Appointment Date
                        If Not txtReqAppDate.Text = "" Then
                            'check that a date has been entered...
                            theDate = CDate(txtReqAppDate.Text)
                            ReqAppDate = "'" & Format(theDate, "MM/dd/yyyy").ToString & "'"

                        End If
                        UpdateData("s3ORDERINFO", "sAPPDATE", ReqAppDate, "sORDERID=" & iOrdNo)

                        '' Appointment Time
                        UpdateData("s3ORDERINFO", "sAPPTIME", "'" & Trim(CheckString(txtReqAppTime.Text)) & "'", "sORDERID=" & iOrdNo)

                        ' Now insert this into the s3ORDERTYPE if it doesnt already exist....
                        If CheckRecordExists("s3ORDERTYPE", "sORDID=" & iOrdNo) = False Then
                            ' This makes sure the order type row exists, because every level and
                            ' reason update below filters on sORDID.
                            Dim newID As Long = GetNewSeed(myDad)
                            Dim iSysId As String = newID.ToString
                            SaveData("s3ORDERTYPE", "SYSID", iSysId)
                            UpdateData("s3ORDERTYPE", "sORDID", iOrdNo, "SYSID=" & iSysId)
                        End If

                        ' Now save all the changed values in the S3ORDERTYPE file.....

                        ' level 1
                        If iLevel1ID <> 0 Then
                            ' Levels 1, 2, 3, 4, 6 and 7 are written only when non-zero, so this
                            ' screen can change them but never clear them.
                            UpdateData("s3ORDERTYPE", "sLEVEL1", iLevel1ID.ToString, "sORDID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Level 1 Type.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iLevel1ID = Nothing
                        End If

                        ' level 2
                        If iLevel2ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL2", iLevel2ID.ToString, "sORDID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Level 2 Type.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iLevel2ID = Nothing
                        End If


                        ' level 4
                        If iLevel4ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL4", iLevel4ID.ToString, "sORDID=" & iOrdNo)
                            'update the pricing for the order
                            If Not myNewMode = True Then
                                ' A level 4 change reprices the order, but only outside new mode.
                                RefreshOrderPriceing(False)
                            End If

                            If bRecChanges = True Then
                                RecChange("Changed the Level 4 Type.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iLevel4ID = Nothing
                        End If

                        ' level 5 Discount Broken Down Level
                        If txtLevel5.Text = "" Then
                            ' Level 5, unlike the other levels, is cleared to NULL when its box is
                            ' empty.
                            Level5ID = sNull
                        End If
                        If iLevel5ID <> 0 Or txtLevel5.Text = "" Then
                            UpdateData("s3ORDERTYPE", "sLEVEL5", Level5ID, "sORDID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Level 5 Type.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iLevel5ID = Nothing
                        End If

                        ' level 6 - Special Discount Level
                        If iLevel6ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL6", iLevel6ID.ToString, "sORDID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Level 6 Type.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iLevel6ID = Nothing
                        End If

                        ' level 7 Discount
                        If iLevel7ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL7", iLevel7ID.ToString, "sORDID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Level 7 Type.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iLevel7ID = Nothing
                        End If


                        ' now reasons for being free
                        If txtFOC1.Text = "" Then
                            ' The free-of-charge reason IDs are not reset after saving, so a
                            ' picked reason is written again on each later save.
                            FOC1ID = sNull
                        End If
                        If iFOC1ID <> 0 Or txtFOC1.Text = "" Then
                            UpdateData("s3ORDERTYPE", "sREASON1", FOC1ID, "sORDID=" & iOrdNo)

                        End If

                        If txtFOC2.Text = "" Then
                            FOC2ID = sNull
                        End If
                        If iFOC2ID <> 0 Or txtFOC2.Text = "" Then
                            UpdateData("s3ORDERTYPE", "sREASON2", FOC2ID, "sORDID=" & iOrdNo)
                        End If

                        ' now other type - level 3.....
                        If iLevel3ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL3", iLevel3ID.ToString, "sORDID=" & iOrdNo)
                            If bRecChanges = True Then
                                RecChange("Changed the Level 3 Type.")
                            End If
                            'reset the ID..so it doesnt try and update this every time its saved
                            iLevel3ID = Nothing
                        End If

                        '' Linked Order
                        If Not txtLinkOrder.Text = "" Then
                            ' Long.Parse throws on any non-numeric text. That jumps to the Catch
                            ' below after all earlier columns have been saved. For example, " 1234
                            ' " is trimmed and saved as 1234.
                            strLinkOrder = Long.Parse(Trim(txtLinkOrder.Text)).ToString

                        End If
                        ' The linked order is stored on s3ORDERS keyed by SYSID, not on the info
                        ' row. An empty box clears it to NULL.
                        UpdateData("s3ORDERS", "LINKORDER", strLinkOrder, "SYSID=" & iOrdNo)

                        ' Save NOTES 
                        UpdateData("s3ORDERINFO", "sNOTES", "'" & Trim(CheckString(txtNotes.Text)) & "'", "sORDERID=" & iOrdNo)

                        ' Save Internal Note
                        UpdateData("s3ORDERINFO", "sNOTES2", "'" & CheckString(txtIntNote.Text) & "'", "sORDERID=" & iOrdNo)

                        ' check for collection and save related info
                        If chkCollection.Checked = True Then
                            ' The collection flag is stored as the quoted text 'True' or 'False'.
                            UpdateData("s3ORDERINFO", "sCOLLECTION", "'" & chkCollection.Checked.ToString & "'", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTREF", "'" & CheckString(txtCollectRef.Text) & "'", "sORDERID=" & iOrdNo)
                            ' If neither radio button is checked, the stored collection address is
                            ' left as it was.
                            If rbUseDel.Checked = True Then
                                UpdateData("s3ORDERINFO", "sCOLLECTADDID", lblDELADDID.Text, "sORDERID=" & iOrdNo)
                            End If
                            If rbUseOther.Checked = True Then
                                UpdateData("s3ORDERINFO", "sCOLLECTADDID", lblCOLLDELID.Text, "sORDERID=" & iOrdNo)
                            End If
                            Dim CollectDate As Date
                            ' An empty collection date leaves the stored date unchanged while
                            ' collection is on. The date is cleared only when collection is turned
                            ' off.
                            If Not txtCollectDate.Text = "" Then
                                'check that a date has been entered...
                                CollectDate = CDate(txtCollectDate.Text)
                                UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(CollectDate, "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                            End If

                        Else
                            UpdateData("s3ORDERINFO", "sCOLLECTION", "'" & chkCollection.Checked.ToString & "'", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTREF", "''", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTADDID", "NULL", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                        End If

                        ' Runs only after all the columns above have been written, so the modified
                        ' stamp follows a completed save.
                        UpdateUserModified()
                        GetUserUpdateInfo()

                        ' Check for free order - rem check if the order is a free order 
                        ' then send an alert that the order needs amending....
                        If IsFOC() Then
                            ' This stops price recalculation for free orders, whose costs are all
                            ' 0.
                            bCalcPrices = False 'dont update prices for this order - as all costs are 0
                            GetUserForAlert("REQFREE", myDad, myDad.lbluser.Text & " with Sales Order (SO" _
                            & iOrdNo & ") requested a free of charge order, please check and amend.")

                        End If

                        ' if the order is a no cross charge order then send an alert for verification.....
                        If txtLevel5.Text = "FREE" Then
                            GetUserForAlert("REQNOCROSS", myDad, myDad.lbluser.Text & " with Sales Order (SO" _
                            & iOrdNo & ") requested a no cross charge order, please check and amend.")
                        End If

                        ' GONELIVE is compared as the text "True". Default handles are exploded
                        ' only on orders that have gone live.
                        If GetText("s3ORDERS", "GONELIVE", "SYSID=" & iOrdNo) = "True" Then

                            'have any handles been added
                            Dim bAdded As Boolean = HasHandlesBeenAdded(iOrdNo)
                            ' Explodes default handles only when none have been exploded yet and
                            ' some handle is set.
                            If bAdded = True Then
                                'explode default handles...
                                ExplodeHandles(iOrdNo)
                            End If
                        End If

                        cMsgBoxOK("Ok", "Order Information Updated.", "Update Confirmed", False, False)

                    End If

                Catch ex As Exception
                    ' The exception detail is discarded, and updates made before the failure are
                    ' kept.
                    cMsgBoxOK("Ok", "There was an Error Updating the Order Information.", "Error", False, False)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when no exploded handle lines exist and either an unexploded line carries
    ''' a door or drawer handle, or the order info holds a default handle. Already exploded handles
    ''' give False, so ExplodeHandles is not run a second time. Any error also gives False.
    ''' </summary>
    Private Function HasHandlesBeenAdded(ByVal myOrdNo As String) As Boolean

        Dim bHasBeenAdded As Boolean = False
        Dim bExploded As Boolean = False 'hold if the default handle(s) have been exploded
        Dim bHandles As Boolean = False ' hold if handle item has been added separate to default units.

        'check if handles exist....set the returned value 
        Dim myRst As New ADODB.Recordset
        Dim mySql As String = ""

        Try
            ' The RIGHT OUTER JOINs keep every detail line, but the WHERE test on sTYPECODE = 6
            ' drops lines with no stock type. Only exploded lines of that type are counted.
            mySql = "SELECT COUNT(s3ORDERDETAIL.sITEM) AS EXPLODEDHANDLES " & _
                    "FROM s3STOCKTYPES RIGHT OUTER JOIN " & _
                    "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN " & _
                    "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM " & _
                    "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3ORDERDETAIL.sEXPLODED = 'True') AND " & _
                    "(s3STOCKTYPES.sTYPECODE = 6) GROUP BY s3STOCKTYPES.sTYPECODE"

            ' Cursor type 1 (keyset) is used so that RecordCount gives a real count. A
            ' forward-only cursor would report -1.
            myRst.Open(mySql, myDad.myConnection, 1, -1)

            ' Because of the GROUP BY, no matching lines gives no row at all rather than a count
            ' of 0, so both cases must be read as "not exploded".
            If myRst.RecordCount > 0 Then
                ' now check if any order items has been added to the order which is a doorhandle stock code
                If myRst.Fields("EXPLODEDHANDLES").Value > 0 Then
                    bExploded = True
                Else
                    bExploded = False
                End If
            Else
                bExploded = False
            End If
            ' close the recordset
            myRst.Close()
            ' End of check for exploded items on the order

            ' If Exploded handles exists get out.......no need to continue
            If bExploded = True Then
                bHasBeenAdded = False
            Else
                'set up the array to hold the value for the check
                mySql = "SELECT COUNT(sITEM) AS HANDLES FROM s3ORDERDETAIL " & _
                        "WHERE (sORDERID = " & myOrdNo & ") AND (sEXPLODED = 'False') " & _
                        "AND (ISNULL(sHANDLE, 0) > 0 OR ISNULL(sDRAWER, 0) > 0)"


                ' This count has no GROUP BY, so it always returns exactly one row, which may hold
                ' 0.
                myRst.Open(mySql, myDad.myConnection, 1, -1)

                If myRst.RecordCount > 0 Then
                    ' now check if any order items has been added to the order which is a doorhandle stock code
                    If myRst.Fields("HANDLES").Value > 0 Then
                        bHandles = True
                    Else
                        bHandles = False
                    End If
                Else
                    bHandles = False
                End If


                ' close the recordset
                myRst.Close()
                ' End of check for unexploded items on the order

                ' If generic handles exists get out.......no need to continue
                If bHandles = True Then
                    bHasBeenAdded = True
                Else
                    'check if default handles are set....
                    Dim iDefDoorHandle As Long = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                    Dim iDefDrawerHandle As Long = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo)

                    ' A default handle ID of 0 counts as unset.
                    If Not iDefDoorHandle = Nothing Or Not iDefDrawerHandle = Nothing Then
                        bHasBeenAdded = True
                    Else
                        bHasBeenAdded = False
                    End If
                End If

            End If

        Catch ex As Exception
            ' Errors make this return False, so the caller skips exploding handles.
            bHasBeenAdded = False
            cMsgBoxOK("Ok", "There was an Error on the Check for Exploded Handles.", "Error", False, False)
        End Try

        Return bHasBeenAdded

    End Function

End Class
