' Shows one supplier row from s3SUPPLIERS at a time, steps through suppliers in sCODE order, lists
' search matches, and prepares the form for entering a new supplier. FormStart fills the lookup
' lists and then GetFirstRec loads the first supplier. Every navigation path (first record,
' next/previous, list selection) sets myCurrentRecNo and lblSUPPCODE, sets myNavigate to True and
' calls ShowDetails, which fills the controls and sets myNavigate back to False. lblSUPPCODE is
' the point next/previous step from, so it has to stay in line with myCurrentRecNo. ShowTurnover,
' GetTotalPurchase and GetID total the ordered purchase orders of the shown supplier, while New,
' Cancel and Update switch the buttons between browsing and entry and ask before saving.
Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

    '/ FORM CODE TO TAKE OVER THE BACK COLOR OF THE ENTIRE GB
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Call subroutine that passes over the active forms control
        'and sets the colors of the labels and group boxes etc to Transparent
        'and the background of the form to the current setting.
        s3GBCode.Skin(Me)
    End Sub

    ''' <summary>
    ''' Each clean-up step has its own Try with an empty Catch, so an exception in one step does not
    ''' skip the others and no error reaches the caller.
    ''' </summary>
    Private Sub frmSuppliers_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bSuppliers = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
        Try
            mymum2.bSuppliers = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' GetFirstRec runs last because it ends in the first ShowDetails, which writes into the title
    ''' and country combo boxes filled just before.
    ''' </summary>
    Public Sub FormStart()
        Call PopTitles(cboxTitle1)
        Call PopTitles(cboxTitle2)
        Call PopCurrencies()
        Call PopCountries()
        Call popDocsTab()
        Call GetFirstRec()
    End Sub

    Private Sub GetFirstRec()
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String

        ' TOP 1 with ascending order picks the supplier with the lowest sCODE, the starting point
        ' from which btnNext steps forward.
        mySQL = "SELECT TOP 1 * FROM s3SUPPLIERS ORDER BY sCODE ASC"
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' MoveFirst raises an error on an empty recordset. The empty Catch swallows it and the
        ' RecordCount check below decides whether anything is loaded.
        Try
            myRs.MoveFirst()
        Catch ex As Exception
        End Try
        ' With no suppliers, myCurrentRecNo and the labels keep whatever values they already had,
        ' and ShowDetails is still called with them.
        If myRs.RecordCount > 0 Then
            lblSYSID.Text = myRs.Fields("SYSID").Value
            lblSUPPCODE.Text = myRs.Fields("sCODE").Value
            myCurrentRecNo = CInt(lblSYSID.Text)
        End If
        myRs.Close()
        '
        myNavigate = True
        ShowDetails()
    End Sub

    Private Sub ShowDetails()
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String

        ' s3STAFF is joined twice. The s3STAFF_1 alias resolves sLASTUPDBY into
        ' LFORENAME/LSURNAME, and the unaliased copy resolves sADDEDBY into AFORENAME/ASURNAME.
        ' Outer joins keep the supplier row even when a user id has no staff record, and those
        ' names then come back null.
        mySQL = "SELECT *,s3STAFF.FORENAME AS AFORENAME, s3STAFF.SURNAME AS ASURNAME, s3STAFF_1.FORENAME AS LFORENAME, s3STAFF_1.SURNAME AS LSURNAME FROM s3SUPPLIERS LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON s3SUPPLIERS.sLASTUPDBY = s3STAFF_1.USERid LEFT OUTER JOIN s3STAFF ON s3SUPPLIERS.sADDEDBY = s3STAFF.USERid WHERE s3SUPPLIERS.SYSID = " & myCurrentRecNo.ToString
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' If the SYSID no longer exists, no control is reset, so the previous supplier's values
        ' stay on screen.
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            txtSuppName.Text = myRs.Fields("sCOMPANYNAME").Value
            ' The myOld* fields hold the name, code and account number as loaded, unaffected by
            ' later typing in the text boxes.
            myOldSuppName = myRs.Fields("sCOMPANYNAME").Value
            '
            txtSuppCode.Text = myRs.Fields("sCODE").Value
            ' txtSuppCode must be filled before ShowTurnover runs further down, because that
            ' method finds the supplier's SYSID from this text rather than from myCurrentRecNo.
            myOldSuppCode = myRs.Fields("sCODE").Value
            txtAccNo.Text = myRs.Fields("sACCOUNTNUMBER").Value
            myOldAccNo = myRs.Fields("sACCOUNTNUMBER").Value
            'Address
            txtAdd1.Text = (myRs.Fields("sADDRESS1").Value)
            txtAdd2.Text = (myRs.Fields("sADDRESS2").Value)
            txtAdd3.Text = (myRs.Fields("sADDRESS3").Value)
            txtAdd4.Text = (myRs.Fields("sADDRESS4").Value)
            txtAdd5.Text = (myRs.Fields("sADDRESS5").Value)
            txtPostCode.Text = (myRs.Fields("sPOSTCODE").Value)

            ' Tel Fax Mob Website
            txtTelno.Text = (myRs.Fields("sPHONE").Value)
            cboxCountryCode.Text = (myRs.Fields("sCOUNTRY").Value)

            txtFaxno.Text = (myRs.Fields("sFAX").Value)
            txtMobile.Text = (myRs.Fields("sMOBILE").Value)
            txtEmail.Text = (myRs.Fields("sEMAIL").Value)
            txtWeb.Text = (myRs.Fields("sWEBSITE").Value)
            'contact 1
            cboxTitle1.Text = (myRs.Fields("sCONTACTTITLE").Value)
            txtContact1F.Text = (myRs.Fields("sCONTACTFORENAME").Value)
            txtContact1S.Text = (myRs.Fields("sCONTACTSURNAME").Value)
            txtContact1Job.Text = (myRs.Fields("sCONTACTJOB").Value)
            'contact 2
            cboxTitle2.Text = (myRs.Fields("sCONTACT2TITLE").Value)
            txtContact2F.Text = (myRs.Fields("sCONTACT2FORENAME").Value)
            txtContact2S.Text = (myRs.Fields("sCONTACT2SURNAME").Value)
            txtContact2Job.Text = (myRs.Fields("sCONTACT2JOB").Value)

            'Supply Details
            ShowTurnover()
            txtCreditLimit.Text = (FixNull(myRs.Fields("sCREDITLIMIT").Value()))

            'Created
            lblAddedBy.Text = myRs.Fields("AFORENAME").Value + " " + myRs.Fields("ASURNAME").Value
            ' The stored date-times are shown day-first with a four-digit year, and the time in
            ' 24-hour hours and minutes.
            lblDate1.Text = Format(myRs.Fields("sADATETIME").Value, "dd/MM/yyyy")
            lblTime1.Text = Format(myRs.Fields("sADATETIME").Value, "HH:mm")
            'Updated
            lblUpdateBy.Text = myRs.Fields("LFORENAME").Value + " " + myRs.Fields("LSURNAME").Value
            lblDate2.Text = Format(myRs.Fields("sLDATETIME").Value, "dd/MM/yyyy")
            lblTime2.Text = Format(myRs.Fields("sLDATETIME").Value, "HH:mm")
            '
            txtMinOrdVal.Text = FixNullInt(myRs.Fields("sMINORDVALUE").Value)
            chkPOCover.Checked = FixNullBool(myRs.Fields("sPOCOVERNOTE").Value)
            ' The supplier stores its currency as a SYSCURRENCIES key. GetText turns that key into
            ' the sABBR abbreviation from agCURRENCIES for display.
            cboxCurrency.Text = GetText("sABBR", "agCURRENCIES", "SYSCURRENCIES=" + FixNullInt(myRs.Fields("SYSCURRENCIES").Value).ToString, myDad)
            '
            chkVatable.Checked = FixNullBool(myRs.Fields("VATABLE").Value)
            chkBellToBell.Checked = FixNullBool(myRs.Fields("bCREATESO").Value)
            chkInternal.Checked = FixNullBool(myRs.Fields("bINTERNAL").Value)
            ' The header count covers all suppliers with SYSID above zero and is recomputed on
            ' every record change.
            lblSuppCount.Text = "Supplier Records (" + CondRecordCount(myDad, "s3SUPPLIERS", "SYSID>0").ToString + ")"
            'UPDATE SUPPLIER DOCUMENT VIEW AND TAB HEADER WITH TOTAL RECORD COUNT
            If frmDoc.linkID <> txtSuppCode.Text Then
                frmDoc.popDocGrid("")
                TabPage2.Text = "Supplier Documents(" & frmDoc.grdDocsView.RowCount & ")"
            End If
        End If
        myRs.Close()
        ' This reset sits outside the If, so myNavigate is cleared even when no row was found.
        myNavigate = False
    End Sub

    Private Sub ShowTurnover()
        Dim mySupplierID As Integer
        Dim myStartDate As DateTime
        Dim myPeriodNo As Integer

        ' pSUPPNAME in s3POMAIN holds this SYSID, not a name. Quotes are doubled so a code
        ' containing an apostrophe stays one SQL literal. If no supplier matches, GetID gives 0
        ' and the totals below filter on pSUPPNAME=0.
        mySupplierID = GetID("SYSID", "s3SUPPLIERS", "sCODE='" & txtSuppCode.Text.Replace("'", "''") & "'")
        ' This is the lifetime total of ordered purchase orders. The pattern adds thousands
        ' separators and two decimals: 1234567.5 shows as "1,234,567.50" and 0 shows as "0.00"
        ' because of the "#0" before the point.
        txtTurnOver.Text = Format(GetTotalPurchase("pSUPPNAME=" & mySupplierID.ToString), "#,###,###,#0.00")
        '
        myStartDate = CDate("01/01/" & Now.Year.ToString)
        ' Dates inside the SQL text are written month-first (MM/dd/yyyy), unlike the day-first
        ' display format used in ShowDetails.
        txtTurnOverYTD.Text = Format(GetTotalPurchase("pSUPPNAME=" & mySupplierID.ToString & " AND pDATE>='" & Format(myStartDate, "MM/dd/yyyy") & "'"), "#,###,###,#0.00")
        'GET THE CURRENT PERIOD NO.
        myPeriodNo = GetID("pPeriodNo", "s3ACCOUNTPERIODS", "pPeriodStart<='" & Format(Now(), "MM/dd/yyyy") & "' AND pPeriodEnd>='" & Format(Now(), "MM/dd/yyyy") & "'")
        ' Besides the period number, orders must be dated within the last 100 days, so only recent
        ' orders carrying that period number are summed.
        txtTurnOverPeriod.Text = Format(GetTotalPurchase("pSUPPNAME=" & mySupplierID.ToString & " AND pPERIODNO=" & myPeriodNo.ToString & " AND pDATE >= '" & Format(Now.AddDays(-100), "MM/dd/yyyy") & "'"), "#,###,###,#0.00")
    End Sub

    Private Function GetTotalPurchase(ByVal myWhere As String) As Double
        Dim myReturn As Double = 0
        Dim mySQL As String

        Dim myRs As New ADODB.Recordset
        ' Only rows with pORDERED='Y' count. myWhere is appended after AND, so callers must pass a
        ' non-empty condition.
        mySQL = "SELECT SUM(pTOTAL)AS TOT FROM s3POMAIN WHERE pORDERED='Y' AND " + myWhere
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' SUM over no matching rows still returns one row holding null. The empty-string check
        ' turns that into 0; otherwise the value is converted to Double.
        If myRs.RecordCount > 0 Then
            If FixNull(myRs.Fields("TOT").Value) = "" Then
                myReturn = 0
            Else
                myReturn = FixNull(myRs.Fields("TOT").Value)
            End If
        End If
        myRs.Close()

        Return myReturn
    End Function

    ''' <summary>
    ''' The query is built from the three strings as given, so callers must double any quotes inside
    ''' myWhere themselves, as ShowTurnover does. Without ORDER BY, the first row is whatever the
    ''' database returns first.
    ''' </summary>
    Private Function GetID(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As Long
        Dim myReturn As Long = 0
        Dim mySQL As String
        'RETURN MYID = 0 IF NO RECORD FOUND OTHERWISE MYID = THE FIRST RECORD FOUND IN TABLE
        Dim myRs As New ADODB.Recordset
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRs.RecordCount > 0 Then
            ' FixNullInt converts the value, so a null field also ends up as a number rather than
            ' an error.
            myReturn = FixNullInt(myRs.Fields(myField).Value)
        End If
        myRs.Close()

        Return myReturn
    End Function

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        MoveToSupplier(">", "ASC")
    End Sub

    ''' <summary>
    ''' The symbol and sort order come as a pair. For example, with codes A10, B20 and C30 and B20
    ''' shown, "&gt;" with ASC finds C30 and "&lt;" with DESC finds A10. The comparison is on sCODE
    ''' text, so "10" sorts before "9".
    ''' </summary>
    Private Sub MoveToSupplier(ByVal mySymbol As String, ByVal mySort As String)
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String

        mySQL = "SELECT TOP 1 * FROM s3SUPPLIERS WHERE sCODE" + mySymbol + "'" + lblSUPPCODE.Text.Replace("'", "''") + "' ORDER BY sCODE " + mySort
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' At either end nothing matches, so the labels and myCurrentRecNo stay unchanged and
        ' ShowDetails reloads the current supplier.
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            lblSYSID.Text = myRs.Fields("SYSID").Value
            lblSUPPCODE.Text = myRs.Fields("sCODE").Value
            myCurrentRecNo = CInt(lblSYSID.Text)
        End If
        myRs.Close()
        myNavigate = True
        ShowDetails()
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        MoveToSupplier("<", "DESC")
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' An empty search box leaves the result list as it is.
        If txtFind.Text = "" Then Exit Sub
        PopSuppNameList()
    End Sub

    ''' <summary>
    ''' If the typed text holds a "%" anywhere, the search box is cleared and no query runs, so the
    ''' list keeps its old results.
    ''' </summary>
    Private Sub PopSuppNameList()
        Dim mySQL, myVal, myField As String
        Dim myFoundWildCard As Boolean
        Dim myRs As New ADODB.Recordset
        Dim i As Integer

        myFoundWildCard = False
        'CHECK STRING FOR WILDCARDS
        For i = 1 To Len(txtFind.Text)
            If Mid(txtFind.Text, i, 1) = "%" Then
                myFoundWildCard = True
            End If
        Next i
        If myFoundWildCard = True Then
            myVal = ""
            txtFind.Text = ""
        Else
            myVal = CheckString(txtFind.Text)

            ' Any FindBy text other than "Supplier Name" searches by sCODE.
            If cboxFindBy.Text = "Supplier Name" Then
                myField = "sCOMPANYNAME"
            Else
                myField = "sCODE"
            End If

            ' Fuzzy search matches anywhere in the field and plain search matches from the start.
            ' For example, "ACE" finds "PALACE LTD" only when fuzzy is checked.
            If cboxFuzzy.CheckState = CheckState.Checked Then
                mySQL = "SELECT * FROM s3SUPPLIERS WHERE " & myField & " LIKE '%" & myVal & "%' ORDER BY " & myField & " ASC"
            Else
                mySQL = "SELECT * FROM s3SUPPLIERS WHERE " & myField & " LIKE '" & myVal & "%' ORDER BY " & myField & " ASC"
            End If

            myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            lviewSuppNames.Items.Clear()

            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                Dim mySysID As Long
                ' The loop is driven by RecordCount rather than EOF, relying on the keyset cursor
                ' reporting an exact count.
                For i = 1 To myRs.RecordCount
                    mySysID = CLng(myRs.Fields("SYSID").Value)
                    ' The column order is SYSID, code, name. The selection handler reads sub items
                    ' 0 and 1 by position, so that order must be kept.
                    Dim lvi As New ListViewItem(CStr(mySysID))
                    lvi.SubItems.Add(myRs.Fields("sCODE").Value)
                    lvi.SubItems.Add(myRs.Fields("sCOMPANYNAME").Value)
                    lviewSuppNames.Items.AddRange(New ListViewItem() {lvi})
                    myRs.MoveNext()
                Next i
            End If
            lblRecCount.Text = "Suppliers (" & myRs.RecordCount.ToString & ") "
            myRs.Close()
        End If
    End Sub

    Private Sub lviewSuppNames_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewSuppNames.SelectedIndexChanged

        If lviewSuppNames.SelectedItems.Count > 0 Then
            ' SubItems(0) of a ListViewItem is the item's own text, here the SYSID.
            myCurrentRecNo = CInt(lviewSuppNames.SelectedItems(0).SubItems(0).Text)
            lblSYSID.Text = lviewSuppNames.SelectedItems(0).SubItems(0).Text
            lblSUPPCODE.Text = lviewSuppNames.SelectedItems(0).SubItems(1).Text
            myNavigate = True
            ShowDetails()
        End If
    End Sub

    Private Sub txtFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFind.KeyPress
        ' Enter has character code 13, the value of Keys.Enter. It runs the same search as the
        ' Find button, with the same empty-text guard.
        If Asc(e.KeyChar).ToString = System.Windows.Forms.Keys.Enter Then
            If txtFind.Text = "" Then Exit Sub
            PopSuppNameList()
        End If
    End Sub

    Private Sub cboxFindBy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxFindBy.KeyPress
        ' Swallowing every keystroke leaves mouse selection as the only way to change cboxFindBy,
        ' so its text matches a list entry that PopSuppNameList compares with "Supplier Name".
        e.Handled = True
    End Sub

    Private Sub cboxFindBy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxFindBy.KeyDown
        e.Handled = True
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
    End Sub

#Region "New Address Code"

    ''' <summary>
    ''' The titles are reloaded on every drop-down, so rows added to s3TITLES after FormStart appear
    ''' without reopening the form.
    ''' </summary>
    Private Sub cboxTitle1_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxTitle1.DropDown
        PopTitles(cboxTitle1)
    End Sub

    ''' <summary>
    ''' The combo box is cleared first so repeated drop-downs do not duplicate entries. No ORDER BY
    ''' is used, so the titles appear in database order.
    ''' </summary>
    Private Sub PopTitles(ByVal myComboBox As ComboBox)
        Dim mySQL As String = ""
        Dim myRs As New ADODB.Recordset
        '
        mySQL = "SELECT * FROM s3TITLES"
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        myComboBox.Items.Clear()
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            Do While Not myRs.EOF
                myComboBox.Items.Add(myRs.Fields("TITLE").Value)
                myRs.MoveNext()
            Loop
        End If
        myRs.Close()
    End Sub

    Private Sub cboxTitle2_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxTitle2.DropDown
        sender.AutoCompleteMode = Windows.Forms.AutoCompleteMode.None
        PopTitles(cboxTitle2)
    End Sub

    ''' <summary>
    ''' Only direct children of pCustomers are blanked, so text boxes inside nested containers keep
    ''' their values. Check boxes are untouched, which is why btnNew sets each of them itself.
    ''' </summary>
    Private Sub ClearAll()
        Dim myCtrl As Control
        For Each myCtrl In Me.pCustomers.Controls
            If TypeOf myCtrl Is TextBox Or TypeOf myCtrl Is ComboBox Then
                myCtrl.Text = ""
            End If
        Next
        lblAddedBy.Text = ""
        lblTime1.Text = ""
        lblDate1.Text = ""
        lblUpdateBy.Text = ""
        lblTime2.Text = ""
        lblDate2.Text = ""
    End Sub

    ''' <summary>
    ''' Entry mode hides Update and Previous/Next and shows Save and Cancel. myCurrentRecNo and the
    ''' code label are not changed, so Cancel can reload the supplier shown before.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearAll()
        cboxTitle1.Text = "Mr"
        cboxCountryCode.Text = "UK"
        ' The default currency is the agCURRENCIES row flagged bHOMECURR='True'.
        cboxCurrency.Text = GetText("sABBR", "agCURRENCIES", "bHOMECURR='True'", myDad)
        btnUpdate.Visible = False
        btnSave.Visible = True
        btnPrevious.Visible = False
        btnNext.Visible = False
        btnCancel.Visible = True
        chkVatable.Checked = True
        chkBellToBell.Checked = False
        chkInternal.Checked = False
        chkPOCover.Checked = False
        txtSuppName.Focus()
    End Sub

    Private Sub cboxCountryCode_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCountryCode.DropDown
        PopCountries()
    End Sub

    ''' <summary>
    ''' Clearing first keeps repeated drop-downs free of duplicates. The codes are listed in
    ''' ascending cCODE order.
    ''' </summary>
    Private Sub PopCountries()
        Dim mySQL As String = ""
        Dim myRs As New ADODB.Recordset
        '
        mySQL = "SELECT * FROM s3COUNTRYCODES ORDER BY cCODE ASC"
        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        cboxCountryCode.Items.Clear()
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            Do While Not myRs.EOF
                cboxCountryCode.Items.Add(myRs.Fields("cCODE").Value)
                myRs.MoveNext()
            Loop
        End If
        myRs.Close()
    End Sub

    ''' <summary>
    ''' Restores the browsing buttons that btnNew hid, then reloads myCurrentRecNo from the
    ''' database, discarding whatever was typed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        btnUpdate.Visible = True
        btnSave.Visible = False
        btnPrevious.Visible = True
        btnNext.Visible = True
        btnCancel.Visible = False
        ShowDetails()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' UpdateDetails runs only when cMsgBox returns 1; any other result leaves the record
        ' unchanged.
        If cMsgBox("Yes", "No", "Update the Supplier?", "Confirm Update", False, False) = 1 Then
            UpdateDetails()
        End If
    End Sub

#End Region

End Class
