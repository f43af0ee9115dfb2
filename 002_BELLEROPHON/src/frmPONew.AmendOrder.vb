' Loads an existing purchase order into the form for amendment when the Amend button is clicked.
' The handler first checks that the entered P.O. number exists and that the current user either
' placed it or holds a matching purchasing authorisation, then asks for confirmation before it
' changes the form. On Yes it reads the order header into the controls and form-level state
' (authorisation code, ordered flag, totals), rebuilds the item list view and arrITEMID from the
' order lines, and switches the form to AMEND mode. Every query goes through NewAmendCommand,
' which binds the entered values to the ? placeholders on the connection held by myDad. Option
' Strict Off lets the Object values of ADO fields be assigned straight to Text, Checked and
' numeric state without casts.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: existence and ownership, authorisation, confirmation, then
    ''' header and lines. RS and RS2 are created before the Try so the outer Catch can close
    ''' whichever of them is still open.
    ''' </summary>
    Private Sub btnAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmend.Click
        Dim FoundItems As New ADODB.Recordset
        Dim RS As New ADODB.Recordset
        Dim RS2 As New ADODB.Recordset
        Try
            Dim myNotFound As Boolean
            Dim myPODoesNotExist As Boolean
            Dim myPOIsNotAuth As Boolean
            Dim myHasAuth As Boolean
            Dim sCONDITION As String
            Dim zPOSTATUS As String
            Dim zTextColour As System.Drawing.Color

            Dim zCOUNT, zITEMCOUNT As Integer
            Dim zLISTITEM As ListViewItem

            myPODoesNotExist = False
            myPOIsNotAuth = False
            myHasAuth = False
            ' myNotFound starts True and is cleared only when one of the two access checks passes;
            ' it alone decides between the error messages and the load.
            myNotFound = True

            sCONDITION = "SELECT * FROM s3POMAIN WHERE pPONO=?"
            ' A keyset cursor is used so RecordCount returns the real row count; a forward-only
            ' cursor reports -1, and the > 0 tests would never pass.
            FoundItems.Open(NewAmendCommand(sCONDITION, txtAmendPO.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' A matching row sets myPODoesNotExist to True, and myPOIsNotAuth becomes True only if
            ' pORDEREDBY on that first row equals the current user id.
            If FoundItems.RecordCount > 0 Then
                myPODoesNotExist = True
                If FoundItems.Fields("pORDEREDBY").Value = myDad.UserId Then
                    myPOIsNotAuth = True
                End If
            End If

            FoundItems.Close()

            ' Returns a row only when an s3PURCHASINGAUTH entry for the current user links,
            ' through s3PURCHASINGPOWER and s3STAFF, to the staff member who placed this P.O.; the
            ' WHERE on both ends drops the unmatched rows the outer joins would otherwise keep.
            sCONDITION = "SELECT s3POMAIN.pPONO, s3POMAIN.pAUTH, ISNULL(s3POMAIN.pORDERED, 'N') AS ORDERED, s3POMAIN.pORDEREDBY, s3PURCHASINGAUTH.pUSERID " &
                         "FROM s3POMAIN RIGHT OUTER JOIN s3STAFF ON s3POMAIN.pORDEREDBY = s3STAFF.USERid RIGHT OUTER JOIN s3PURCHASINGPOWER ON " &
                         "s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID RIGHT OUTER JOIN s3PURCHASINGAUTH ON " &
                         "s3PURCHASINGPOWER.SYSID = s3PURCHASINGAUTH.pPOWERID WHERE(s3PURCHASINGAUTH.pUSERID = ?) AND (s3POMAIN.pPONO = ?)"
            ' Values bind in order: the user id to the first ?, the P.O. number to the second.
            FoundItems.Open(NewAmendCommand(sCONDITION, myDad.UserId.ToString, txtAmendPO.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If FoundItems.RecordCount > 0 Then
                myHasAuth = True
            End If

            FoundItems.Close()

            ' Either check is enough: having placed the P.O. or holding authorisation over its
            ' buyer. The recordset reopened here is closed by the inner Try at the end of the
            ' method.
            If myPOIsNotAuth Or myHasAuth Then
                myNotFound = False
                sCONDITION = "SELECT * FROM s3POMAIN WHERE pPONO=?"
                FoundItems.Open(NewAmendCommand(sCONDITION, txtAmendPO.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            End If

            If myNotFound Then
                ' The first query decides the message: no row for the number gives the
                ' does-not-exist text, while a row that failed both checks gives the permission
                ' text. Selecting the text lets the user type over it.
                If myPODoesNotExist = False Then
                    s3GBCode.cMsgBoxOK("Ok", "The P.O. No you have entered does not exist.", "Error", False, False)
                    txtAmendPO.SelectAll()
                Else
                    s3GBCode.cMsgBoxOK("Ok", "You cannot Amend this P.O. as it is either one NOT created by you or you do not have the required Authorisation.", "Error", False, False)
                    txtAmendPO.SelectAll()
                End If
            End If

            If myNotFound = False Then
                ' Only a return of 1 from the two-button prompt loads the order; any other answer
                ' leaves the form and its mode untouched.
                If s3GBCode.cMsgBox("Yes", "No", "All current P.O. information will be cleared. Continue?", "Confirm P.O. Amend", False, False) = 1 Then
                    ' Buttons are set for editing an existing order: saving as a new P.O. is off
                    ' and updating is on.
                    Me.btnClearAll.Enabled = True
                    Me.btnDelItem.Enabled = True
                    Me.btnSavePO.Enabled = False
                    Me.btnUpdatePO.Enabled = True
                    Me.btnAddItem.Enabled = True
                    Me.btnCopyPO.Enabled = True

                    ' Header query: the left joins keep the P.O. row even when the supplier,
                    ' customer or staff link is missing, and ISNULL gives PODD and PONOTES
                    ' non-null defaults so they are assigned without FixNull.
                    sCONDITION = "SELECT POM.pPONO, POM.pTIME, POM.pDATE, POM.pPERIODNO, SUPP.sCOMPANYNAME AS SUPPNAME, CUST.NAME AS CUSTNAME, "
                    sCONDITION = sCONDITION & "SF.FORENAME AS FORENAME, SF.SURNAME AS SURNAME, POM.pVALUEEXVAT, "
                    sCONDITION = sCONDITION & "POM.pVAT, POM.pTOTAL, POM.pAUTH, POM.pORDERED, POM.pSUPPREF, POM.pREQDELDATE, POM.pDELADDID, ISNULL(POM.pDIRECTDEL,'False') AS PODD, "
                    sCONDITION = sCONDITION & "ISNULL(POM.pNOTES,'') AS PONOTES "
                    sCONDITION = sCONDITION & "FROM s3POMAIN POM LEFT OUTER JOIN "
                    sCONDITION = sCONDITION & "s3SUPPLIERS SUPP ON POM.pSUPPNAME = SUPP.SYSID LEFT OUTER JOIN "
                    sCONDITION = sCONDITION & "s3CUSTOMER CUST ON POM.pCUSTNAME = CUST.SYSID LEFT OUTER JOIN "
                    sCONDITION = sCONDITION & "s3STAFF SF ON POM.pORDEREDBY = SF.USERid WHERE POM.pPONO=?"
                    RS.Open(NewAmendCommand(sCONDITION, txtAmendPO.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    ' myTempIndexCheck is False only while both combo selections are cleared to -1
                    ' and is True again before the supplier and customer names are written, so
                    ' code reading it can tell the clearing apart from the load.
                    myTempIndexCheck = False

                    Me.cboxSuppName.SelectedIndex = -1
                    Me.cboxCustName.SelectedIndex = -1

                    myTempIndexCheck = True

                    Me.cboxSuppName.Text = s3GBCode.FixNull(RS.Fields("SUPPNAME").Value)
                    Me.cboxCustName.Text = s3GBCode.FixNull(RS.Fields("CUSTNAME").Value)
                    ' A null delivery address id goes through FixNullInt before it reaches the
                    ' label, whose text is then passed to GetDelAdd.
                    Me.lblDELADDID.Text = s3GBCode.FixNullInt(RS.Fields("pDELADDID").Value)
                    Me.chkboxDD.Checked = RS.Fields("PODD").Value
                    Call GetDelAdd(Me.lblDELADDID.Text)
                    Me.txtSuppRef.Text = s3GBCode.FixNull(RS.Fields("pSUPPREF").Value)
                    Me.txtNotes.Text = RS.Fields("PONOTES").Value
                    Me.lblOrderedBy.Text = RS.Fields("FORENAME").Value & " " & RS.Fields("SURNAME").Value
                    Me.lblOrderNo.Text = RS.Fields("pPONO").Value
                    Me.lblTime.Text = Format(RS.Fields("pTIME").Value, "HH:mm")
                    Me.lblDate.Text = RS.Fields("pDATE").Value
                    Me.lblPeriodNo.Text = RS.Fields("pPERIODNO").Value
                    ' The format gives thousands separators and two decimals, e.g. 1234.5 shows as
                    ' 1,234.50.
                    Me.lblTotalExVAT.Text = Format(RS.Fields("pVALUEEXVAT").Value, "######,##0.00")
                    Me.txtVAT.Text = Format(RS.Fields("pVAT").Value, "######,##0.00")
                    Me.lblTotal.Text = Format(RS.Fields("pTOTAL").Value, "######,##0.00")

                    ' pAUTH is tested against Y, N and P separately; any other value leaves
                    ' lblStatus, its colours and myCurrentPOAuth as they were.
                    If RS.Fields("pAUTH").Value = "Y" Then
                        Me.lblStatus.Text = "AUTHORISED"
                        Me.lblStatus.ForeColor = Color.Green
                        Me.lblOrderNo.ForeColor = Color.Green
                        Me.lblTotal.ForeColor = Color.Green
                        myCurrentPOAuth = "Y"
                    End If

                    If RS.Fields("pAUTH").Value = "N" Then
                        Me.lblStatus.Text = "NOT AUTHORISED"
                        Me.lblStatus.ForeColor = Color.Firebrick
                        Me.lblOrderNo.ForeColor = Color.Firebrick
                        Me.lblTotal.ForeColor = Color.Firebrick
                        ' An unauthorised order while myOnStop is True is locked: buttons are
                        ' disabled and myCanAmend is cleared.
                        If myOnStop = True Then
                            Call DisableButtons()
                            myCanAmend = False
                        End If
                        myCurrentPOAuth = "N"
                    End If

                    If RS.Fields("pAUTH").Value = "P" Then
                        Me.lblStatus.Text = "PART AUTHORISED"
                        Me.lblStatus.ForeColor = Color.Blue
                        Me.lblOrderNo.ForeColor = Color.Blue
                        Me.lblTotal.ForeColor = Color.Blue
                        myCurrentPOAuth = "P"
                    End If

                    ' The ordered test runs after the authorisation tests and overrides them: for
                    ' pAUTH P and pORDERED Y the status ends as AUTHORISED AND ORDERED in green,
                    ' myCurrentPOAuth is Y and amending is blocked.
                    If s3GBCode.FixNull(RS.Fields("pORDERED").Value) = "Y" Then
                        Me.lblStatus.Text = "AUTHORISED AND ORDERED"
                        Me.lblStatus.ForeColor = Color.Green
                        Me.lblOrderNo.ForeColor = Color.Green
                        Me.lblTotal.ForeColor = Color.Green
                        Call DisableButtons()
                        myCanAmend = False
                        myCurrentPOAuth = "Y"
                        myPOOrdered = True
                    End If

                    ' myPOOrdered is reset for every loaded order, so a True left by a previously
                    ' shown P.O. does not carry over.
                    If Not (s3GBCode.FixNull(RS.Fields("pORDERED").Value) = "Y") Then
                        myPOOrdered = False
                    End If

                    ' A null required-delivery date only unticks the box; dtpReqDelDate keeps
                    ' whatever value it last held.
                    If RS.Fields("pREQDELDATE").Value Is DBNull.Value Then
                        Me.chkReqDelDate.Checked = False
                    Else
                        Me.chkReqDelDate.Checked = True
                        Me.dtpReqDelDate.Value = RS.Fields("pREQDELDATE").Value
                    End If

                    'TOTALS
                    myPOExVATTotal = RS.Fields("pVALUEEXVAT").Value
                    ' Unlike the label text above, these hold the unformatted field values.
                    myPOVATTotal = RS.Fields("pVAT").Value
                    myPOTotal = RS.Fields("pTOTAL").Value

                    RS.Close()

                    ' Line query: the staff and cost-centre joins supply display names, ACCNO
                    ' defaults to an empty string, and the WHERE on s3POLINE.pPONO keeps only this
                    ' order's lines despite the full outer join.
                    sCONDITION = "SELECT s3POLINE.SYSID, s3POLINE.pCODE, s3POLINE.pQTY, s3POLINE.pDESC, s3POLINE.pOURCODE, s3POLINE.pNEWORREP, s3POLINE.pINTOREXT, "
                    sCONDITION = sCONDITION & "s3POLINE.pVATABLE, s3POLINE.pECUSTNAME, s3POLINE.pECUSTREF, s3POLINE.pEJOBNO, s3POLINE.pIEMPNAME, s3STAFF.FORENAME, "
                    sCONDITION = sCONDITION & "s3STAFF.SURNAME, s3POLINE.pIDEPT, s3POLINE.pIREF, s3POLINE.pVALUE, s3POLINE.pVAT, s3POLINE.pTOTAL, "
                    sCONDITION = sCONDITION & "s3COSTCENTRES.CODE AS COSTCODE, s3POLINE.pCOSTCENTRE, s3POLINE.pAUTH, s3POLINE.pADDEDBY, s3POLINE.pADDEDTIME, "
                    sCONDITION = sCONDITION & "s3POLINE.pADDEDDATE, s3POLINE.pLASTUPDBY, s3POLINE.pLASTUPDTIME, s3POLINE.pLASTUPDDATE, s3POLINE.pSTATUS, s3POLINE.pQTYREC, "
                    sCONDITION = sCONDITION & "s3POLINE.pSTOCKCRANGECOSTID, s3POLINE.pCOLLATED, ISNULL(s3COSTCENTRECODES.sACCNO, '') AS ACCNO, s3POLINE.pACCCODE, s3POLINE.pPACKSIZE "
                    sCONDITION = sCONDITION & "FROM s3POLINE LEFT OUTER JOIN "
                    sCONDITION = sCONDITION & "s3STAFF ON s3POLINE.pIEMPNAME = s3STAFF.SYSID LEFT OUTER JOIN "
                    sCONDITION = sCONDITION & "s3COSTCENTRES ON s3POLINE.pCOSTCENTRE = s3COSTCENTRES.SYSID FULL OUTER JOIN "
                    sCONDITION = sCONDITION & "s3COSTCENTRECODES ON s3POLINE.pACCCODE = s3COSTCENTRECODES.SYSID "
                    sCONDITION = sCONDITION & "WHERE (s3POLINE.pPONO = ?) "
                    RS2.Open(NewAmendCommand(sCONDITION, txtAmendPO.Text), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    'POPULATE THE ARRAY
                    zITEMCOUNT = RS2.RecordCount
                    ' The list view is emptied before rows are added, so reloading an order never
                    ' appends to the previous order's lines.
                    lviewItems.Items.Clear()
                    ' The loop fills indexes 0 to zITEMCOUNT - 1, each pairing a list view row
                    ' number with its line SYSID; e.g. three lines give rows 0, 1 and 2.
                    ReDim arrITEMID(zITEMCOUNT)

                    ' RecordCount comes from the keyset cursor; an order with no lines skips the
                    ' loop and leaves the list empty.
                    For zCOUNT = 0 To zITEMCOUNT - 1
                        arrITEMID(zCOUNT).ITEMROW = zCOUNT
                        arrITEMID(zCOUNT).SYSID = RS2.Fields("SYSID").Value
                        zPOSTATUS = RS2.Fields("pAUTH").Value
                        ' Only a line pAUTH of Y shows green; N, P or anything else is red.
                        If zPOSTATUS = "Y" Then
                            zTextColour = System.Drawing.Color.Green
                        Else
                            zTextColour = System.Drawing.Color.Red
                        End If
                        ' Sub-items are added in a fixed order after the status text, so each
                        ' field lands in the column at its position.
                        zLISTITEM = New ListViewItem(zPOSTATUS)
                        zLISTITEM.ForeColor = zTextColour
                        zLISTITEM.SubItems.Add(RS2.Fields("pCODE").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pQTY").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pDESC").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pNEWORREP").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pINTOREXT").Value)
                        zLISTITEM.SubItems.Add(Format(RS2.Fields("pVALUE").Value, "######,##0.00"))
                        zLISTITEM.SubItems.Add(RS2.Fields("pVATABLE").Value)
                        zLISTITEM.SubItems.Add(Format(RS2.Fields("pVAT").Value, "######,##0.00"))
                        zLISTITEM.SubItems.Add(Format(RS2.Fields("pTOTAL").Value, "######,##0.00"))
                        zLISTITEM.SubItems.Add(RS2.Fields("pOURCODE").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("FORENAME").Value & " " & RS2.Fields("SURNAME").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pIDEPT").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pIREF").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pECUSTNAME").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pECUSTREF").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pEJOBNO").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pIEMPNAME").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pADDEDBY").Value)
                        zLISTITEM.SubItems.Add(Format(RS2.Fields("pADDEDTIME").Value, "HH:mm"))
                        zLISTITEM.SubItems.Add(Format(RS2.Fields("pADDEDDATE").Value, "dd/MM/yyyy"))
                        zLISTITEM.SubItems.Add(RS2.Fields("pLASTUPDBY").Value)
                        zLISTITEM.SubItems.Add(Format(RS2.Fields("pLASTUPDTIME").Value, "HH:mm"))
                        zLISTITEM.SubItems.Add(Format(RS2.Fields("pLASTUPDDATE").Value, "dd/MM/yyyy"))
                        zLISTITEM.SubItems.Add(RS2.Fields("COSTCODE").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pCOSTCENTRE").Value)
                        zLISTITEM.SubItems.Add(RS2.Fields("pSTATUS").Value)
                        ' Nullable numeric, flag and account fields go through the FixNull
                        ' helpers; the fields above are added as read.
                        zLISTITEM.SubItems.Add(s3GBCode.FixNullInt(RS2.Fields("pQTYREC").Value))
                        zLISTITEM.SubItems.Add(s3GBCode.FixNullInt(RS2.Fields("pSTOCKCRANGECOSTID").Value))
                        zLISTITEM.SubItems.Add(s3GBCode.FixNullBool(RS2.Fields("pCOLLATED").Value))
                        zLISTITEM.SubItems.Add(s3GBCode.FixNull(RS2.Fields("ACCNO").Value))
                        zLISTITEM.SubItems.Add(s3GBCode.FixNullInt(RS2.Fields("pACCCODE").Value))
                        zLISTITEM.SubItems.Add(s3GBCode.FixNullInt(RS2.Fields("pPACKSIZE").Value))
                        lviewItems.Items.AddRange(New ListViewItem() {zLISTITEM})
                        ' MoveNext advances once per pass, keeping the loop counter and the row
                        ' cursor in step.
                        RS2.MoveNext()
                    Next

                    RS2.Close()

                    ' These three steps run only when the user confirmed above. The form
                    ' therefore stays in its current mode when the user answers No.
                    Call btnClearItem.PerformClick()
                    ' The mode is set to AMEND only after the clear-item click has run, so that
                    ' click is handled while the previous mode is still in effect.
                    myCurrentMode = "AMEND"
                    Call GetBuyersDetails()

                End If

            End If

            ' FoundItems is open here only when the access-check query at the Or test ran; closing
            ' a closed ADO recordset raises an error, which this empty Catch absorbs.
            Try
                FoundItems.Close()
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ' Any failure in the checks or the load shows one generic message; the State bit test
            ' closes only recordsets still open, since Close on a closed one would raise again
            ' inside the handler.
            s3GBCode.cMsgBoxOK("Ok", "Error Finding P.O. Number.", "Error", False, False)
            If (FoundItems.State And ObjectStateEnum.adStateOpen) <> 0 Then FoundItems.Close()
            If (RS.State And ObjectStateEnum.adStateOpen) <> 0 Then RS.Close()
            If (RS2.State And ObjectStateEnum.adStateOpen) <> 0 Then RS2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a parameterised command on myDad.myConnection: each value becomes an unnamed
    ''' adVarWChar input parameter appended in order, binding to the ? placeholders left to right,
    ''' so values must be passed in placeholder order.
    ''' </summary>
    Private Function NewAmendCommand(ByVal sSQL As String, ByVal ParamArray zValues() As String) As ADODB.Command
        Dim zCommand As New ADODB.Command
        zCommand.ActiveConnection = myDad.myConnection
        zCommand.CommandText = sSQL
        For Each zValue As String In zValues
            ' Nothing becomes an empty string so its length can be read below.
            If zValue Is Nothing Then zValue = ""
            ' Size is the value's length but at least 1, so an empty value still gets a positive
            ' size; e.g. an empty string gives 1 and PO1234 gives 6.
            zCommand.Parameters.Append(zCommand.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(zValue.Length, 1), zValue))
        Next
        ' The command is returned unexecuted; Recordset.Open runs it.
        Return zCommand
    End Function

End Class
