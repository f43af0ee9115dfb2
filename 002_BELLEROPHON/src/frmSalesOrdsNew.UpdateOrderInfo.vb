' Saves the order-header fields shown on the form into the s3ORDERINFO, s3ORDERTYPE and s3ORDERS
' rows of the current order. The save runs only after an access check, a validation pass and a
' Yes/No confirmation. Most lookup fields follow one pattern: the ID held in a form field is
' written when it is nonzero, or NULL or 0 when its text box is empty. Several of those IDs are
' then reset to 0, so the next save writes only fields that were picked again. Missing info and
' type rows are created first so the later UPDATEs have a row to hit. After saving, the handler
' stamps the user change and raises free-of-charge alerts, and for live orders it asks
' HasHandlesBeenAdded whether ExplodeHandles should run.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Math
Imports ADODB
#End Region

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ' Modification Tracking Code

    ' Other IDs

    Private Sub btnUpdateInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateInfo.Click
        ' Holds the result of CheckOrderForErrors; bERROR decides whether anything is saved and
        ' ERRORDESC picks the message.
        Dim strOrderCheck As ORDERERROR
        Dim iReturn As Long
        Dim bYES As Boolean
        Dim strSysId As String
        Dim strContactPerson As String
        Dim strIDContactPerson As String

        ' The check uses this form's name and the clicked control's name; when access is refused
        ' the handler ends without showing anything itself.
        bYES = CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False)
        If bYES = True Then
            strOrderCheck = CheckOrderForErrors()
            If strOrderCheck.bERROR = True Then
                ' "Item Error" gets its own message; any other description is treated as the name
                ' of a missing field and placed in the sentence, so a description of "Customer"
                ' reads "You must Enter a Customer before you can Save the Order."
                If strOrderCheck.ERRORDESC = "Item Error" Then
                    cMsgBoxOK("Ok", "There are still Invalid Items on this Order. Please check before trying to Save.", "Order Error", False, False)
                Else
                    cMsgBoxOK("Ok", "You must Enter a " & strOrderCheck.ERRORDESC & " before you can Save the Order.", "Order Error", False, False)
                End If
            End If
            ' A separate test rather than an Else: with bERROR True the handler just ends after
            ' the message.
            If strOrderCheck.bERROR = False Then
                Try
                    ' Only a return value of 1 goes on to save; any other value leaves the order
                    ' untouched.
                    iReturn = cMsgBox("Yes", "No", "Update the Order Information?", "Confirm Update", False, False)
                    If iReturn = 1 Then
                        Dim strNULL As String
                        Dim strReqDelDate As String
                        Dim strDefHandle As String
                        Dim strDefDrawer As String
                        Dim strSourceMaster As String
                        Dim strSourceDetail As String
                        Dim strPaymentMethod As String
                        Dim strAge As String
                        Dim strBudget As String
                        Dim strFOC1 As String
                        Dim strFOC2 As String
                        Dim strAppDate As String
                        Dim strLevel5 As String
                        Dim strLink As String
                        Dim dDate As DateTime

                        ' Firstly reset the Order has been Modifed Flag
                        bOrderInfoChg = False

                        ' The version is bumped once per save, before any column is written, and
                        ' only when bRecChanges is set; the same flag gates every RecChange log
                        ' line below.
                        If bRecChanges = True Then
                            ' Increment the Order Version no as the Order Info has Changed
                            IncOrdVer()
                        End If

                        '' Get data
                        strNULL = "NULL"
                        ' Each lookup ID is turned into text up front; that text is swapped for
                        ' the literal NULL below when its box is empty, so the UPDATE sets a SQL
                        ' NULL rather than a string.
                        strIDContactPerson = iContactPersonID.ToString
                        ' These columns start as NULL and are replaced only when their control has
                        ' content, so an empty control clears the column on every save.
                        strReqDelDate = strNULL
                        strContactPerson = strNULL
                        strDefHandle = iDefHandleID.ToString
                        strDefDrawer = iDefDrawerHandleID.ToString
                        strSourceMaster = iSourceMasterID.ToString
                        strSourceDetail = iSourceDetailID.ToString
                        strPaymentMethod = iPaymentMethodID.ToString
                        strAge = iCustAgeID.ToString
                        strBudget = strNULL
                        strAppDate = strNULL
                        strLevel5 = iLevel5ID.ToString
                        strFOC1 = iFOC1ID.ToString
                        strFOC2 = iFOC2ID.ToString
                        strLink = strNULL
                        ' dDate starts at DateTime's default value and is only used after being
                        ' filled from a date picker.
                        dDate = New DateTime

                        ' S3ORDERINFO
                        If CheckRecordExists("s3ORDERINFO", "sORDERID=" & iOrdNo) = False Then
                            ' A new key from GetNewSeed is inserted first, then the row is tied to
                            ' this order by writing sORDERID against that SYSID; every later
                            ' s3ORDERINFO update filters on sORDERID and would match no row
                            ' without this step.
                            strSysId = GetNewSeed(myDad).ToString
                            SaveData("s3ORDERINFO", "SYSID", strSysId)
                            UpdateData("s3ORDERINFO", "sORDERID", iOrdNo, "SYSID=" & strSysId)
                        End If
                        ' SALES PERSON
                        If iSalesPersonID <> 0 Then
                            ' The sales person is written only when a new one was picked; an empty
                            ' box does not trigger the write, so it cannot be cleared here.
                            UpdateData("s3ORDERINFO", "sSALES", iSalesPersonID.ToString, "sORDERID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Sales Person.")
                            End If
                            ' Resetting to 0 means a second save without a new pick leaves sSALES
                            ' alone.
                            iSalesPersonID = 0
                        End If
                        ' CONTACT
                        If txtContactPerson.Text = "" Then
                            ' Clearing the contact box turns the value into NULL; otherwise the ID
                            ' text captured earlier is written.
                            strIDContactPerson = strNULL
                        End If
                        ' The write happens when a new ID was picked or the box is empty; with an
                        ' empty box and ID 0 this writes NULL.
                        If iContactPersonID <> 0 Or txtContactPerson.Text = "" Then
                            UpdateData("s3ORDERINFO", "sCONTACT", strIDContactPerson, "sORDERID=" & iOrdNo)
                        End If
                        'DEF WTOP
                        If iDefWorktopID <> 0 Or txtDefWorktop.Text = "" Then
                            ' Unlike the handle fields, an empty worktop box writes the ID as
                            ' text, which is 0 when nothing was picked, not NULL.
                            UpdateData("s3ORDERINFO", "sDEFWTOP", iDefWorktopID.ToString, "sORDERID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                ' sOrderWtop keeps the last logged worktop text, so a change is
                                ' logged only when the shown text differs from it, and it is
                                ' updated so the same value is not logged twice.
                                If sOrderWtop <> txtDefWorktop.Text Then
                                    RecChange("Changed the Default Worktop.")
                                    sOrderWtop = txtDefWorktop.Text
                                Else
                                End If
                            End If
                            ' Reset so the column is written again only after a new pick or while
                            ' the box is empty.
                            iDefWorktopID = 0
                        End If
                        ' REQ DEL DATE
                        If dtpDelDate.Text <> "" Then
                            ' The date is read only when the picker shows text; otherwise NULL is
                            ' written. Dates go into the SQL quoted as month/day/four-digit year.
                            dDate = dtpDelDate.DateTime
                            strReqDelDate = "'" & Format(dDate, "MM/dd/yyyy").ToString & "'"
                        End If
                        ' This runs on every save, so the requested delivery date is always
                        ' rewritten.
                        UpdateData("s3ORDERINFO", "sREQDELDATE", strReqDelDate, "sORDERID=" & iOrdNo)
                        ' CUSTOMER REF
                        UpdateData("s3ORDERINFO", "sCUSTREF", "'" & CheckString(txtCustRef.Text) & "'", "sORDERID=" & iOrdNo)
                        ' DEFAULT RANGE
                        If iDefRangeID <> 0 Or txtDefRange.Text = "" Then
                            ' An empty box with nothing picked writes 0; when tracking is on, the
                            ' change is logged every time this runs, with no text comparison.
                            UpdateData("s3ORDERINFO", "sDEFRANGE", iDefRangeID.ToString, "sORDERID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Default Range.")
                            End If
                            iDefRangeID = 0
                        End If
                        ' DEFAULT CARCASS COLOUR
                        If iDefCarcassID <> 0 Or txtDefCarcass.Text = "" Then
                            ' Same rule as the default range: 0 on an empty box, and logged
                            ' whenever written while tracking is on.
                            UpdateData("s3ORDERINFO", "sDEFCARC", iDefCarcassID.ToString, "sORDERID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Default Colour.")
                            End If
                            iDefCarcassID = 0
                        End If
                        ' DEFAULT HANDLE
                        If txtDefHandle.Text = "" Then
                            ' An empty handle box writes NULL, not 0.
                            strDefHandle = strNULL
                        End If
                        If iDefHandleID <> 0 Or txtDefHandle.Text = "" Then
                            ' The handle is written when a new handle was picked or the box is
                            ' empty.
                            UpdateData("s3ORDERINFO", "sDEFHANDLE", strDefHandle, "sORDERID=" & iOrdNo)
                            ' With tracking on, a change is logged only when the text differs from
                            ' sOrderDoorHandle, and the field is named by LabelControl42's
                            ' caption. With tracking off, the new default is also copied onto
                            ' every detail line that already has a nonzero handle; lines without a
                            ' handle stay as they are.
                            If bRecChanges = True Then
                                If sOrderDoorHandle <> txtDefHandle.Text Then
                                    RecChange("Changed the " & LabelControl42.Text & ".")
                                    sOrderDoorHandle = txtDefHandle.Text
                                Else
                                End If
                            Else
                                ' Altered 01/04/09 Code added so that changes in the d/handles are written onto the items on the order --------
                                UpdateData("s3ORDERDETAIL", "sHANDLE", strDefHandle, "sHANDLE <> 0 AND sHANDLE IS NOT NULL AND sORDERID=" & iOrdNo)
                                '------------------------------------------------------------------------------------------------------------
                            End If
                            iDefHandleID = 0
                            ' Reloads the order items whichever branch ran, since detail lines may
                            ' just have been rewritten.
                            GetOrderItems()
                        End If
                        ' DEFAULT DRAWER HANDLE
                        If txtDefDrawerHandle.Text = "" Then
                            ' Empty drawer-handle box writes NULL.
                            strDefDrawer = strNULL
                        End If
                        If iDefDrawerHandleID <> 0 Or txtDefDrawerHandle.Text = "" Then
                            ' Same handling as the door handle: logged against sOrderDoorHandle's
                            ' drawer counterpart with tracking on, otherwise copied onto detail
                            ' lines that already carry a nonzero sDRAWER.
                            UpdateData("s3ORDERINFO", "sDEFDRAWER", strDefDrawer, "sORDERID=" & iOrdNo)
                            If bRecChanges = True Then
                                If sOrderDrawerHandle <> txtDefDrawerHandle.Text Then
                                    RecChange("Changed the " & LabelControl43.Text & ".")
                                    sOrderDrawerHandle = txtDefDrawerHandle.Text
                                Else
                                End If
                            Else
                                ' Altered 01/04/09 Code added so that changes in the d/handles are written onto the items on the order --------
                                UpdateData("s3ORDERDETAIL", "sDRAWER", strDefDrawer, "sDRAWER <> 0 AND sDRAWER IS NOT NULL AND sORDERID=" & iOrdNo)
                                '------------------------------------------------------------------------------------------------------------
                            End If
                            iDefDrawerHandleID = 0
                            ' Reload after the drawer handles on the detail lines may have
                            ' changed.
                            GetOrderItems()
                        End If
                        ' SOURCE MASTER
                        If txtSourceMaster.Text = "" Then
                            strSourceMaster = strNULL
                        End If
                        ' Source, payment method and age neither log a change nor reset their ID,
                        ' so an ID picked earlier is written again on each later save.
                        If iSourceMasterID <> 0 Or txtSourceMaster.Text = "" Then
                            UpdateData("s3ORDERINFO", "sSOURCEMASTER", strSourceMaster, "sORDERID=" & iOrdNo)
                        End If
                        ' SOURCE DETAIL
                        If txtSourceDetail.Text = "" Then
                            strSourceDetail = strNULL
                        End If
                        If iSourceDetailID <> 0 Or txtSourceDetail.Text = "" Then
                            UpdateData("s3ORDERINFO", "sSOURCEDETAIL", strSourceDetail, "sORDERID=" & iOrdNo)
                        End If
                        ' PAYMENT METHOD
                        If txtPaymentMethod.Text = "" Then
                            strPaymentMethod = strNULL
                        End If
                        If iPaymentMethodID <> 0 Or txtPaymentMethod.Text = "" Then
                            ' The payment method column is SYSORDERPAYMENTMETHOD, unlike the
                            ' s-prefixed names around it.
                            UpdateData("s3ORDERINFO", "SYSORDERPAYMENTMETHOD", strPaymentMethod, "sORDERID=" & iOrdNo)
                        End If
                        ' AGE
                        If txtCustAge.Text = "" Then
                            strAge = strNULL
                        End If
                        If iCustAgeID <> 0 Or txtCustAge.Text = "" Then
                            UpdateData("s3ORDERINFO", "sAGE", strAge, "sORDERID=" & iOrdNo)
                        End If
                        ' BUDGET
                        If txtCustBudget.Text <> "" Then
                            ' Budget is free text, quoted and passed through CheckString; an empty
                            ' box writes NULL.
                            strBudget = "'" & CheckString(txtCustBudget.Text) & "'"
                        End If
                        UpdateData("s3ORDERINFO", "sBUDGET", strBudget, "sORDERID=" & iOrdNo)
                        ' APP DATE
                        If dtpReqAppDate.Text <> "" Then
                            ' dDate is reused here for the appointment date; an empty picker
                            ' writes NULL.
                            dDate = dtpReqAppDate.DateTime
                            strAppDate = "'" & Format(dDate, "MM/dd/yyyy").ToString & "'"
                        End If
                        UpdateData("s3ORDERINFO", "sAPPDATE", strAppDate, "sORDERID=" & iOrdNo)
                        ' APP TIME
                        UpdateData("s3ORDERINFO", "sAPPTIME", "'" & Trim(CheckString(txtReqAppTime.Text)) & "'", "sORDERID=" & iOrdNo)

                        ' S3ORDERTYPE
                        If CheckRecordExists("s3ORDERTYPE", "sORDID=" & iOrdNo) = False Then
                            ' Same create-then-link step as for s3ORDERINFO, but this table is
                            ' keyed by sORDID.
                            strSysId = GetNewSeed(myDad).ToString
                            SaveData("s3ORDERTYPE", "SYSID", strSysId)
                            UpdateData("s3ORDERTYPE", "sORDID", iOrdNo, "SYSID=" & strSysId)
                        End If
                        ' LEVEL1
                        If iLevel1ID <> 0 Then
                            ' Levels 1, 2, 3, 4, 6 and 7 are written only when picked, so they
                            ' cannot be cleared here; level 5 and the FOC reasons can.
                            UpdateData("s3ORDERTYPE", "sLEVEL1", iLevel1ID.ToString, "sORDID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Level 1 Type.")
                            End If
                            iLevel1ID = 0
                        End If
                        ' LEVEL2
                        If iLevel2ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL2", iLevel2ID.ToString, "sORDID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Level 2 Type.")
                            End If
                            iLevel2ID = 0
                        End If
                        ' LEVEL4
                        If iLevel4ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL4", iLevel4ID.ToString, "sORDID=" & iOrdNo)
                            ' A new level 4 reprices the existing order, except while the form is
                            ' in new mode.
                            If myNewMode = False Then
                                RefreshOrderPriceing(False)
                            End If
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Level 4 Type.")
                            End If
                            iLevel4ID = 0
                        End If
                        ' LEVEL5
                        If txtLevel5.Text = "" Then
                            strLevel5 = strNULL
                        End If
                        ' Level 5 is also logged when the write is caused by an empty box, because
                        ' it is not compared with any earlier text.
                        If iLevel5ID <> 0 Or txtLevel5.Text = "" Then
                            UpdateData("s3ORDERTYPE", "sLEVEL5", strLevel5, "sORDID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Level 5 Type.")
                            End If
                            iLevel5ID = 0
                        End If
                        ' LEVEL6
                        If iLevel6ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL6", iLevel6ID.ToString, "sORDID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Level 6 Type.")
                            End If
                            iLevel6ID = 0
                        End If
                        ' LEVEL7
                        If iLevel7ID <> 0 Then
                            UpdateData("s3ORDERTYPE", "sLEVEL7", iLevel7ID.ToString, "sORDID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Level 7 Type.")
                            End If
                            iLevel7ID = 0
                        End If
                        ' FOC1
                        If txtFOC1.Text = "" Then
                            strFOC1 = strNULL
                        End If
                        If iFOC1ID <> 0 Or txtFOC1.Text = "" Then
                            ' FOC reasons go to sREASON1 and sREASON2, and an empty box writes
                            ' NULL.
                            UpdateData("s3ORDERTYPE", "sREASON1", strFOC1, "sORDID=" & iOrdNo)
                        End If
                        ' FOC2
                        If txtFOC2.Text = "" Then
                            strFOC2 = strNULL
                        End If
                        If iFOC2ID <> 0 Or txtFOC2.Text = "" Then
                            UpdateData("s3ORDERTYPE", "sREASON2", strFOC2, "sORDID=" & iOrdNo)
                        End If
                        ' LEVEL3
                        If iLevel3ID <> 0 Then
                            ' Level 3 is written last, after the FOC reasons, and follows the
                            ' picked-only rule of the other levels.
                            UpdateData("s3ORDERTYPE", "sLEVEL3", iLevel3ID.ToString, "sORDID=" & iOrdNo)
                            ' Mark Order Header detail as changed
                            If bRecChanges = True Then
                                RecChange("Changed the Level 3 Type.")
                            End If
                            iLevel3ID = 0
                        End If

                        ' S3ORDERS
                        ' LINK ORDER
                        If txtLinkOrder.Text <> "" Then
                            ' The link order is quoted free text; an empty box writes NULL.
                            ' s3ORDERS is matched on SYSID equal to the order number.
                            strLink = "'" & CheckString(txtLinkOrder.Text) & "'"
                        End If
                        UpdateData("s3ORDERS", "LINKORDER", strLink, "SYSID=" & iOrdNo)

                        ' Customer notes are trimmed before saving, while the internal note below
                        ' is saved untrimmed.
                        Call UpdateData("s3ORDERINFO", "sNOTES", "'" & Trim(CheckString(txtNotes.Text)) & "'", "sORDERID=" & iOrdNo)
                        Call UpdateData("s3ORDERINFO", "sNOTES2", "'" & CheckString(txtIntNote.Text) & "'", "sORDERID=" & iOrdNo)

                        ' Collection Update
                        If chkCollection.Checked = True Then
                            ' The collection flag is stored as quoted 'True' or 'False' text from
                            ' Boolean.ToString.
                            UpdateData("s3ORDERINFO", "sCOLLECTION", "'" & chkCollection.Checked.ToString & "'", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTREF", "'" & CheckString(txtCollectRef.Text) & "'", "sORDERID=" & iOrdNo)
                            ' Index 0 takes the delivery address ID from lblDELADDID and index 1
                            ' the collection address from lblCOLLDELID; any other index leaves
                            ' sCOLLECTADDID unchanged.
                            If rgCollDel.SelectedIndex = 0 Then
                                UpdateData("s3ORDERINFO", "sCOLLECTADDID", lblDELADDID.Text, "sORDERID=" & iOrdNo)
                            End If
                            If rgCollDel.SelectedIndex = 1 Then
                                UpdateData("s3ORDERINFO", "sCOLLECTADDID", lblCOLLDELID.Text, "sORDERID=" & iOrdNo)
                            End If
                            Dim dtrCollDate As Date = Nothing
                            If txtCollectDate.Text <> "" Then
                                ' CType parses the text with the current culture; text that is not
                                ' a date throws, lands in the Catch below, and the updates made
                                ' earlier in this handler stay written.
                                dtrCollDate = CType(txtCollectDate.Text, Date)
                                UpdateData("s3ORDERINFO", "sCOLLECTDATE", "'" & Format(dtrCollDate, "MM/dd/yyyy") & "'", "sORDERID=" & iOrdNo)
                            End If
                        Else
                            ' An unchecked box clears all four collection columns: the flag is
                            ' 'False', the reference is an empty string, and the address and date
                            ' are NULL.
                            UpdateData("s3ORDERINFO", "sCOLLECTION", "'" & chkCollection.Checked.ToString & "'", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTREF", "''", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTADDID", "NULL", "sORDERID=" & iOrdNo)
                            UpdateData("s3ORDERINFO", "sCOLLECTDATE", "NULL", "sORDERID=" & iOrdNo)
                        End If

                        ' Stamps the user modification first, then reloads the shown update info
                        ' so it includes this save.
                        UpdateUserModified()
                        GetUserUpdateInfo()

                        ' Now Check for FOC status on both the level5 and free textbox which are not the same
                        '---------------------
                        ' If is Foc then recalculation of the order must be switched off......
                        ' Must also send a message to someone about it.
                        If IsFOC() = True Then
                            ' For a free-of-charge order, price recalculation is switched off and
                            ' a REQFREE alert naming the user and order is sent.
                            bCalcPrices = False
                            GetUserForAlert("REQFREE", myDad, myDad.lbluser.Text + " with Sales Order (SO" + iOrdNo + ") requested a free of charge order, please check and amend.")
                        End If
                        '---------------------

                        If txtLevel5.Text = "FREE" Then
                            ' The exact text "FREE" in level 5 sends a separate no-cross-charge
                            ' alert, whatever IsFOC returned.
                            GetUserForAlert("REQNOCROSS", myDad, myDad.lbluser.Text + " with Sales Order (SO" + iOrdNo + ") requested a no cross charge order, please check and amend.")
                        End If

                        ' NEW FEATURE ALLOWS HANDLES TO BE AUTOMATICALLY ADDED TO LIVE ORDERS A NEW LIVE ORDER
                        ' IS ANY ORDER THAT HAS A LIVE ORDER DATE ASSIGNED
                        Dim sStatus As String
                        Dim bHandlesAdded As Boolean
                        ' GONELIVE is read as text and compared with "True"; any other value skips
                        ' the handle step.
                        sStatus = GetText("s3ORDERS", "GONELIVE", "SYSID=" & iOrdNo)
                        If sStatus = "True" Then
                            ' ExplodeHandles runs only when HasHandlesBeenAdded reports that
                            ' handles are still to be added.
                            bHandlesAdded = HasHandlesBeenAdded(iOrdNo)
                            If bHandlesAdded = True Then
                                ExplodeHandles(iOrdNo)
                            End If
                        End If

                        cMsgBoxOK("Ok", "Order Information Updated.", "Update Confirmed", False, False)

                    End If
                Catch ex As Exception
                    ' Any exception after confirmation gives this one message; earlier column
                    ' writes and ID resets are not undone.
                    cMsgBoxOK("Ok", "There was an Error Updating the Order Information.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the order still needs handle lines added. It returns False when any
    ''' exploded detail line is stock type code 6. Otherwise it returns True if unexploded lines
    ''' carry a handle or drawer, or failing that if the order info has a default handle or drawer.
    ''' For example, an order with no such lines and a default handle ID of 12 returns True.
    ''' </summary>
    Private Function HasHandlesBeenAdded(ByVal myOrdNo As String) As Boolean

        ' b is the result; it stays False unless one of the later checks sets it.
        Dim b As Boolean = False
        Dim bWereHandlesAdded As Boolean = False
        Dim bAreHandlesNotAdded As Boolean = False
        Dim sSource As String = ""

        ' One recordset is reused for both queries, so it must be closed before it is reopened.
        Dim myRs As New ADODB.Recordset
        Dim iHC As Long
        Dim iD As Long

        Try
            ' NEW FEATURE ALLOWS HANDLES TO BE AUTOMATICALLY ADDED TO LIVE ORDERS A NEW LIVE ORDER
            ' IS ANY ORDER THAT HAS A LIVE ORDER DATE ASSIGNED

            ' Check 1: First see if the dcin the OH has d/handle codes as checked and that
            sSource = "SELECT COUNT(s3ORDERDETAIL.sITEM) AS EXPLODEDHANDLES " & _
                    "FROM s3STOCKTYPES RIGHT OUTER JOIN " & _
                    "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN " & _
                    "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM " & _
                    "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3ORDERDETAIL.sEXPLODED = 'True') AND " & _
                    "(s3STOCKTYPES.sTYPECODE = 6) " & _
                    "GROUP BY s3STOCKTYPES.sTYPECODE"

            ' A keyset cursor gives a usable RecordCount; the query's GROUP BY returns no row at
            ' all when nothing matches, so the count is checked before reading the field.
            myRs.Open(sSource, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)

            If myRs.RecordCount > 0 Then
                ' Any exploded line of type code 6 means handles were already added, which makes
                ' the result False.
                If myRs.Fields("EXPLODEDHANDLES").Value > 0 Then bWereHandlesAdded = True Else bWereHandlesAdded = False
            Else
                bWereHandlesAdded = False
            End If
            myRs.Close()

            If bWereHandlesAdded = True Then
                b = False
            Else

                ' Counts unexploded lines whose handle or drawer is above 0, with ISNULL treating
                ' NULL as 0.
                sSource = "SELECT COUNT(sITEM) AS HANDLES FROM s3ORDERDETAIL " & _
                "WHERE (sORDERID = " & myOrdNo & ") AND (sEXPLODED = 'False') " & _
                "AND (ISNULL(sHANDLE, 0) > 0 OR ISNULL(sDRAWER, 0) > 0)"

                ' The same cursor settings are used, so RecordCount is read before the field here
                ' too.
                myRs.Open(sSource, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)

                If myRs.RecordCount > 0 Then
                    If myRs.Fields("HANDLES").Value > 0 Then bAreHandlesNotAdded = True Else bAreHandlesNotAdded = False
                Else
                    bAreHandlesNotAdded = False
                End If
                myRs.Close()

                ' Lines that still carry handles but are not exploded are enough for True.
                If bAreHandlesNotAdded = True Then
                    b = True
                Else
                    ' With no such lines, the order-level default handle and drawer decide; GetID
                    ' reads them from s3ORDERINFO.
                    iHC = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                    iD = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                    ' Either default being nonzero gives True; both 0 gives False.
                    If Not iHC = 0 Or Not iD = 0 Then b = True Else b = False
                End If
            End If
        Catch ex As Exception
            ' On any error the result is False, so the caller skips ExplodeHandles, and a message
            ' is shown.
            b = False
            cMsgBoxOK("Ok", "There was an Error on the Check for Exploded Handles.", "Error", False, False)
        End Try
        Return b
    End Function

End Class
