' Runs a supplier maintenance form. Search text is matched against the code, name and account
' number in s3SUPPLIERS, and the results fill a grid. Focusing a grid row sets myCurrentRecNo,
' lblSYSID and lblSUPPCODE, then calls ShowDetails, which loads that supplier's edit controls,
' option list and turnover figures. ShowDetails reads myCurrentRecNo, ShowTurnover reads lblSYSID
' and MoveToSupplier reads lblSUPPCODE, so every caller sets all three together before a reload.
' Next/Previous buttons step through suppliers in sCODE order, a postcode lookup fills the address
' lines, and ResetForm and CheckNewDetails clear and check a new entry before btnAddNew_Click
' calls SaveDetails.
Imports ADODB
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class frmSupps
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads the supplier whose SYSID is myCurrentRecNo into the controls; when no row matches,
    ''' every control keeps the values it showed before.
    ''' </summary>
    Private Sub ShowDetails()
        Dim myRs As New Recordset
        Dim mySQL As String
        Dim rowID As Long
        Dim myCount As Integer
        Dim blnValue As Boolean

        ' s3STAFF is joined twice under different aliases: s3STAFF_1 on sLASTUPDBY gives
        ' LFORENAME/LSURNAME and s3STAFF on sADDEDBY gives AFORENAME/ASURNAME. Because the joins
        ' are outer joins, the supplier row is still returned when a staff id has no match.
        mySQL = "SELECT *,s3STAFF.FORENAME AS AFORENAME, s3STAFF.SURNAME AS ASURNAME, s3STAFF_1.FORENAME AS LFORENAME, s3STAFF_1.SURNAME AS LSURNAME FROM s3SUPPLIERS LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON s3SUPPLIERS.sLASTUPDBY = s3STAFF_1.USERid LEFT OUTER JOIN s3STAFF ON s3SUPPLIERS.sADDEDBY = s3STAFF.USERid WHERE s3SUPPLIERS.SYSID = " & myCurrentRecNo.ToString
        ' A keyset cursor is used because ADO reports a real RecordCount for it, and the test
        ' below depends on that count.
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        blnValue = IIf(myRs.RecordCount > 0, True, False)
        If blnValue = True Then
            myRs.MoveFirst()
            txtSuppName.Text = myRs.Fields("sCOMPANYNAME").Value
            ' The myOld* fields keep the code, name and account number exactly as loaded, before
            ' the user edits the text boxes.
            myOldSuppName = myRs.Fields("sCOMPANYNAME").Value
            txtSuppCode.Text = myRs.Fields("sCODE").Value
            myOldSuppCode = myRs.Fields("sCODE").Value
            txtAccNo.Text = myRs.Fields("sACCOUNTNUMBER").Value
            myOldAccNo = myRs.Fields("sACCOUNTNUMBER").Value
            txtAdd1.Text = myRs.Fields("sADDRESS1").Value
            txtAdd2.Text = myRs.Fields("sADDRESS2").Value
            txtAdd3.Text = myRs.Fields("sADDRESS3").Value
            txtAdd4.Text = myRs.Fields("sADDRESS4").Value
            txtAdd5.Text = myRs.Fields("sADDRESS5").Value
            txtPostCode.Text = myRs.Fields("sPOSTCODE").Value
            txtTelNo.Text = myRs.Fields("sPHONE").Value
            cboxCountryCode.Text = myRs.Fields("sCOUNTRY").Value
            txtFaxNo.Text = myRs.Fields("sFAX").Value
            txtMobile.Text = myRs.Fields("sMOBILE").Value
            txtEmail.Text = myRs.Fields("sEMAIL").Value
            txtWebsite.Text = myRs.Fields("sWEBSITE").Value
            cboxTitle1.Text = myRs.Fields("sCONTACTTITLE").Value
            txtContact1F.Text = myRs.Fields("sCONTACTFORENAME").Value
            txtContact1S.Text = myRs.Fields("sCONTACTSURNAME").Value
            txtContact1Job.Text = myRs.Fields("sCONTACTJOB").Value
            cboxTitle2.Text = myRs.Fields("sCONTACT2TITLE").Value
            txtContact2F.Text = myRs.Fields("sCONTACT2FORENAME").Value
            txtContact2S.Text = myRs.Fields("sCONTACT2SURNAME").Value
            txtContact2Job.Text = myRs.Fields("sCONTACT2JOB").Value
            ' ShowTurnover filters on lblSYSID rather than myCurrentRecNo, so the label must
            ' already hold this supplier's id.
            ShowTurnover()
            txtCreditLimit.Text = s3GBCode.FixNull(myRs.Fields("sCREDITLIMIT").Value)
            txtAddBy.Text = myRs.Fields("AFORENAME").Value + " " + myRs.Fields("ASURNAME").Value
            ' Date and time are formatted separately and joined with a space, giving the pattern
            ' dd/MM/yyyy HH:mm.
            txtAddByDT.Text = Format(myRs.Fields("sADATETIME").Value, "dd/MM/yyyy") & " " & Format(myRs.Fields("sADATETIME").Value, "HH:mm")
            txtUpdateBy.Text = myRs.Fields("LFORENAME").Value + " " + myRs.Fields("LSURNAME").Value
            txtUpdateByDT.Text = Format(myRs.Fields("sLDATETIME").Value, "dd/MM/yyyy") & " " & Format(myRs.Fields("sLDATETIME").Value, "HH:mm")
            txtMinOrdVal.Text = s3GBCode.FixNullInt(myRs.Fields("sMINORDVALUE").Value)
            ' The currency abbreviation is looked up in agCURRENCIES by the supplier's
            ' SYSCURRENCIES key.
            cboxCurrency.Text = s3GBCode.GetText("sABBR", "agCURRENCIES", "SYSCURRENCIES=" & s3GBCode.FixNullInt(myRs.Fields("SYSCURRENCIES").Value).ToString, myDad)

            'put the suppliers options in the checked list box
            blnValue = s3GBCode.FixNullBool(myRs.Fields("sPOCOVERNOTE").Value)
            If blnValue = True Then
                ' The option list is read by position: 0 is sPOCOVERNOTE, 1 VATABLE, 2 bCREATESO,
                ' 3 bINTERNAL. ResetForm uses the same positions, so reordering the items changes
                ' the meaning of both methods.
                clbSuppOpts.Items(0).CheckState = CheckState.Checked
            Else
                clbSuppOpts.Items(0).CheckState = CheckState.Unchecked
            End If

            blnValue = s3GBCode.FixNullBool(myRs.Fields("VATABLE").Value)
            If blnValue = True Then
                clbSuppOpts.Items(1).CheckState = CheckState.Checked
            Else
                clbSuppOpts.Items(1).CheckState = CheckState.Unchecked
            End If

            blnValue = s3GBCode.FixNullBool(myRs.Fields("bCREATESO").Value)
            If blnValue = True Then
                clbSuppOpts.Items(2).CheckState = CheckState.Checked
            Else
                clbSuppOpts.Items(2).CheckState = CheckState.Unchecked
            End If

            blnValue = s3GBCode.FixNullBool(myRs.Fields("bINTERNAL").Value)
            If blnValue = True Then
                clbSuppOpts.Items(3).CheckState = CheckState.Checked
            Else
                clbSuppOpts.Items(3).CheckState = CheckState.Unchecked
            End If

            ' Shows the count of suppliers with SYSID>0, recounted every time a supplier is shown.
            lblSuppCount.Text = s3GBCode.CondRecordCount(myDad, "s3SUPPLIERS", "SYSID>0").ToString & " Suppliers"


            'work out if we need to update the supplier docs
            If frmDoc.linkID <> txtSuppCode.Text Then
                frmDoc.popDocGrid("")
                xtpSuppDocs.Text = "Supplier Documents(" & frmDoc.grdDocsView.RowCount & ")"
            End If
        End If
        ' The recordset is closed whether or not a row was found.
        myRs.Close()
    End Sub

    ''' <summary>
    ''' Fills three purchase totals for the supplier in lblSYSID: all time, this calendar year, and
    ''' the current account period limited to the last 100 days. The format keeps two decimals and
    ''' at least one integer digit, so 1234567.5 shows as 1,234,567.50 and 0 as 0.00.
    ''' </summary>
    Private Sub ShowTurnover()
        txtTurnOver.Text = Format(GetTotalPurchase("pSUPPNAME=" & lblSYSID.Text), "#,###,###,#0.00")
        ' Day and month are both 01, so this string gives January 1st of the current year
        ' whichever day/month order CDate applies.
        Dim myFirstofYear As Date = CDate("01/01/" & Now.Year.ToString)
        ' Dates go into the SQL text in MM/dd/yyyy form.
        txtTurnOverYTD.Text = Format(GetTotalPurchase("pSUPPNAME=" & lblSYSID.Text & " AND pDATE>='" & Format(myFirstofYear, "MM/dd/yyyy") & "'"), "#,###,###,#0.00")

        ' The current period is the s3ACCOUNTPERIODS row whose start and end dates enclose today.
        Dim myPeriodNo As Integer = s3GBCode.GetID("pPeriodNo", "s3ACCOUNTPERIODS", "pPeriodStart<='" & Format(Now, "MM/dd/yyyy") & "' AND pPeriodEnd>='" & Format(Now, "MM/dd/yyyy") & "'", myDad)
        ' Orders must match that period number and also be dated no more than 100 days before
        ' today.
        txtTurnOverPeriod.Text = Format(GetTotalPurchase("pSUPPNAME=" & lblSYSID.Text & " AND pPERIODNO=" & myPeriodNo.ToString & " AND pDATE >= '" & Format(Now.AddDays(-100), "MM/dd/yyyy") & "'"), "#,###,###,#0.00")
    End Sub

    ''' <summary>
    ''' Sums pTOTAL over s3POMAIN rows with pORDERED='Y' plus the caller's condition. myWhere is
    ''' appended after AND, so it must be a complete condition. Any exception from the query is
    ''' caught, and the method then returns 0.
    ''' </summary>
    Private Function GetTotalPurchase(ByVal myWhere As String) As Double
        Dim myTotal As Double = 0
        Dim SQLstring As String = ""

        Dim myCMD As New System.Data.OleDb.OleDbCommand
        ' SUM yields NULL when no rows match, so the scalar is passed through FixNullDbl before it
        ' is returned.
        SQLstring = "SELECT SUM(pTOTAL)AS TOT FROM s3POMAIN WHERE pORDERED='Y' AND " & myWhere

        myCMD.Connection = myDad.myOleConnection
        myCMD.CommandText = SQLstring
        Try
            myTotal = s3GBCode.FixNullDbl(myCMD.ExecuteScalar)
        Catch ex As Exception

        End Try

        Return myTotal
    End Function

    ''' <summary>
    ''' A search runs only for non-blank text; KeyDown and cboxFuzzy_CheckedChanged apply the same
    ''' guard.
    ''' </summary>
    Private Sub txtSuppSearch_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSuppSearch.ButtonClick
        If Trim(txtSuppSearch.Text) = "" Then
            'do nothing
        Else
            PopSuppNameList()
        End If
    End Sub

    ''' <summary>
    ''' Binding an empty table first clears the grid before the new query runs. In fuzzy mode the
    ''' text may appear anywhere ('%txt%'); otherwise it must be a prefix ('txt%'). For example,
    ''' "ACM" finds "NEW ACME" only in fuzzy mode, but "ACME LTD" in both. Results are sorted by
    ''' company name.
    ''' </summary>
    Private Sub PopSuppNameList()
        'runs returns and populates the results grid with matching pData NAMES

        Dim oCmd As OleDb.OleDbDataAdapter
        Dim mySQL As String = ""
        Dim myTable As DataTable
        Dim myTxt As String = ""
        Dim myClear As DataTable

        myClear = New DataTable("Clear")
        gcSuppRes.DataSource = myClear

        myTxt = s3GBCode.CheckString(txtSuppSearch.Text)

        If cboxFuzzy.Checked = True Then
            mySQL = "SELECT SYSID AS ID, sCODE AS Code, sCOMPANYNAME AS Name, sACCOUNTNUMBER AS [Acc No] FROM s3SUPPLIERS WHERE (sCODE LIKE '%" & myTxt & "%') OR (sCOMPANYNAME LIKE '%" & myTxt & "%') OR (sACCOUNTNUMBER LIKE '%" & myTxt & "%') ORDER BY sCOMPANYNAME ASC"
        Else
            mySQL = "SELECT SYSID AS ID, sCODE AS Code, sCOMPANYNAME AS Name, sACCOUNTNUMBER AS [Acc No] FROM s3SUPPLIERS WHERE (sCODE LIKE '" & myTxt & "%') OR (sCOMPANYNAME LIKE '" & myTxt & "%') OR (sACCOUNTNUMBER LIKE '" & myTxt & "%') ORDER BY sCOMPANYNAME ASC"
        End If

        oCmd = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)

        myTable = New DataTable("Search")
        oCmd.Fill(myTable)
        gcSuppRes.DataSource = myTable

        'turn off the id column
        gvSuppRes.Columns("ID").Visible = False

        lblResults.Text = gvSuppRes.RowCount.ToString & " Found"
    End Sub

    ''' <summary>
    ''' Negative row handles carry no supplier data and are ignored. For a data row, the ID and Code
    ''' cells are copied into the three fields ShowDetails and its helpers read, and only then is
    ''' ShowDetails called.
    ''' </summary>
    Private Sub gvSuppRes_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvSuppRes.FocusedRowChanged
        If e.FocusedRowHandle < 0 Then
            'do nothing
        Else
            'show the details or the select row.....
            myCurrentRecNo = gvSuppRes.GetRowCellValue(e.FocusedRowHandle, "ID")
            lblSYSID.Text = gvSuppRes.GetRowCellValue(e.FocusedRowHandle, "ID")
            lblSUPPCODE.Text = gvSuppRes.GetRowCellValue(e.FocusedRowHandle, "Code")

            ShowDetails()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the neighbour of the current sCODE: "&gt;" with ASC gives the next code and "&lt;"
    ''' with DESC gives the previous one. With codes A100, B200 and C300 at B200, Next gives C300
    ''' and Previous gives A100. The comparison is on strings, so "B20" sorts before "B200". Quotes
    ''' in the code are doubled before it is embedded.
    ''' </summary>
    Private Sub MoveToSupplier(ByVal mySymbol As String, ByVal mySort As String)
        Dim mySQL As String
        Dim myRs As New Recordset

        mySQL = "SELECT TOP 1 * FROM s3SUPPLIERS WHERE sCODE" & mySymbol & "'" & Replace(lblSUPPCODE.Text, "'", "''") & "' ORDER BY sCODE " & mySort
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        ' At either end of the list no row is returned, so the labels stay unchanged and
        ' ShowDetails reloads the same supplier.
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            lblSYSID.Text = myRs.Fields("SYSID").Value
            lblSUPPCODE.Text = myRs.Fields("sCODE").Value
            myCurrentRecNo = lblSYSID.Text
        End If

        ' btnUpdate is enabled whether or not a neighbour was found; ResetForm is where it gets
        ' disabled.
        btnUpdate.Enabled = True

        myRs.Close()
        ' The reload runs after the recordset is closed and uses myCurrentRecNo as set above.
        ShowDetails()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        MoveToSupplier(">", "ASC")
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        MoveToSupplier("<", "DESC")
    End Sub

    Private Sub txtSuppSearch_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSuppSearch.EditValueChanged

    End Sub

    ''' <summary>
    ''' Pressing Enter runs the same guarded search as the search button.
    ''' </summary>
    Private Sub txtSuppSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuppSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtSuppSearch.Text) = "" Then
                'do nothing
            Else
                PopSuppNameList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the search when the mode changes, so the grid always reflects the current fuzzy
    ''' setting.
    ''' </summary>
    Private Sub cboxFuzzy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxFuzzy.CheckedChanged
        If Trim(txtSuppSearch.Text) = "" Then
            'do nothing
        Else
            PopSuppNameList()
        End If
    End Sub

    Private Sub txtPostCode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPostCode.ButtonClick
        GetAddFromDB(txtPostCode.Text)
    End Sub

    Private Sub txtPostCode_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPostCode.EditValueChanged

    End Sub

    Private Sub txtPostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPostCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            GetAddFromDB(txtPostCode.Text)
        End If
    End Sub

    Private Sub GetAddFromDB(ByVal myPostCode As String)
        'go to the UnitedKingdomPostCode table and get a match
        Dim mySQL As String

        If Len(myPostCode) > 2 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            mySQL = "SELECT SCD AS ID, PCD AS [Post Code],STR AS Street,DLO AS Locality,TWN AS Town,CTT AS County FROM s3UKPOST WHERE PCD LIKE '" & Replace(Trim(myPostCode), "'", "''") & "%' ORDER BY PCD ASC"

            Dim myRefVal As String = ""
            Dim myID As Long

            ' The lookup returns the chosen row's SCD value, and 0 is treated as no choice. The
            ' follow-up query then matches PCD exactly against txtPostCode.Text, not against the
            ' returned ID.
            myID = s3GBCode.ShowLookupGrid(myDad, mySQL, txtPostCode, "Post Code", "ID", True)

            If myID <> 0 Then myRefVal = myID.ToString

            If myRefVal = "" Then
                'do nothing
            Else
                Dim myRs As New Recordset
                mySQL = "SELECT TOP 1 * FROM s3UKPOST WHERE PCD='" & Replace(txtPostCode.Text, "'", "''") & "'"
                myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If myRs.RecordCount > 0 Then
                    txtAdd2.Text = myRs.Fields("STR").Value
                    txtAdd3.Text = myRs.Fields("DLO").Value
                    txtAdd4.Text = myRs.Fields("TWN").Value
                    txtAdd5.Text = myRs.Fields("CTT").Value
                End If
                myRs.Close()
            End If
            ' The wait cursor is set and restored only inside this branch; the short-input branch
            ' never changes it.
            Cursor.Current = Cursors.Default
        Else
            s3GBCode.cMsgBoxOK("Ok", "Please Enter more Post Code letters to search on as there will be to many results returned.", "Error", False, False)
        End If
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ResetForm()
    End Sub

    ''' <summary>
    ''' Clears the Text of each non-label control that sits directly in xscMain, xtpContact1 and
    ''' xtpContact2; controls nested deeper are not visited. It then applies defaults: only option 1
    ''' (VATABLE) checked, title "Mr", the home country and currency, and the first contact tab.
    ''' btnUpdate is disabled until MoveToSupplier enables it again.
    ''' </summary>
    Private Sub ResetForm()
        'resets the form to default settings so new data can be added
        Dim myCntrl As System.Windows.Forms.Control

        For Each myCntrl In xscMain.Controls
            If TypeOf myCntrl Is DevExpress.XtraEditors.LabelControl Then
                'do nothing
            Else
                myCntrl.Text = ""
            End If
        Next
        For Each myCntrl In xtpContact1.Controls
            If TypeOf myCntrl Is DevExpress.XtraEditors.LabelControl Then
                'do nothing
            Else
                myCntrl.Text = ""
            End If
        Next
        For Each myCntrl In xtpContact2.Controls
            If TypeOf myCntrl Is DevExpress.XtraEditors.LabelControl Then
                'do nothing
            Else
                myCntrl.Text = ""
            End If
        Next

        clbSuppOpts.Items(0).CheckState = CheckState.Unchecked
        clbSuppOpts.Items(1).CheckState = CheckState.Checked
        clbSuppOpts.Items(2).CheckState = CheckState.Unchecked
        clbSuppOpts.Items(3).CheckState = CheckState.Unchecked

        cboxTitle1.Text = "Mr"
        cboxCountryCode.Text = s3GBCode.GetText("cCODE", "s3COUNTRYCODES", "cHOMECODE='True'", myDad)
        cboxCurrency.Text = s3GBCode.GetText("sABBR", "agCURRENCIES", "bHOMECURR='True'", myDad)
        xtcContacts.SelectedTabPageIndex = 0
        btnUpdate.Enabled = False
        txtSuppName.Focus()
    End Sub

    ''' <summary>
    ''' CheckNewDetails returns True when a check fails, so the confirmation appears only when it
    ''' returns False, and only a result of 1 from the dialog leads to SaveDetails.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        'add the details to the db(maybe)
        Dim myresult As Long
        Dim ok As Boolean = False

        ok = CheckNewDetails()

        If ok = True Then
        Else
            myresult = s3GBCode.cMsgBox("Yes", "No", "Save the New Supplier Details?", "Please Confirm", False, False)

            If myresult = 1 Then
                SaveDetails()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the entry is invalid. The checks run in order and stop at the first
    ''' failure, so only one message is shown and focus moves to the offending field. The order is:
    ''' blank name, blank code, duplicate code, then duplicate account number. A SYSID above 0 from
    ''' CheckDuplicateData counts as a duplicate.
    ''' </summary>
    Private Function CheckNewDetails() As Boolean
        Dim myFlag As Boolean = False
        Dim myID As Long = 0

        If Trim(txtSuppName.Text) = "" Then
            myFlag = True
            s3GBCode.cMsgBoxOK("Ok", "The Supplier Name cannot be blank.", "Informaton", False, False)
            txtSuppName.Focus()
            txtSuppName.SelectAll()
        End If

        If myFlag = False Then
            If Trim(txtSuppCode.Text) = "" Then
                myFlag = True
                s3GBCode.cMsgBoxOK("Ok", "The Supplier Code cannot be blank.", "Informaton", False, False)
                txtSuppCode.Focus()
                txtSuppCode.SelectAll()
            End If
        End If
        If myFlag = False Then
            myID = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sCODE='" & s3GBCode.CheckString(txtSuppCode.Text) & "'")
            If myID > 0 Then
                myFlag = True
                s3GBCode.cMsgBoxOK("Ok", "The Supplier Code you are trying to add already exists. Please enter another one.", "Informaton", False, False)
                txtSuppCode.Focus()
                txtSuppCode.SelectAll()
            End If
        End If
        If myFlag = False Then
            ' An empty account number is accepted and skips the duplicate check, so several
            ' suppliers can have no account number.
            If txtAccNo.Text = "" Then

            Else
                myID = CheckDuplicateData("SYSID", "s3SUPPLIERS", "sACCOUNTNUMBER='" & s3GBCode.CheckString(txtAccNo.Text) & "'")
                If myID > 0 Then
                    myFlag = True
                    s3GBCode.cMsgBoxOK("Ok", "The Supplier Account No you are trying to add already exists. Please enter another one.", "Informaton", False, False)
                    txtAccNo.Focus()
                    txtAccNo.SelectAll()
                End If
            End If
        End If
        Return myFlag
    End Function

End Class
