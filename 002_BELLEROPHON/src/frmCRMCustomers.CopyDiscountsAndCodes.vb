' Copies one customer's discount structure to other customers, and handles the customer form's
' lookup combos, date pickers, post code search and product type list. CopyDiscStructure reads the
' source customer's discount rows and, when Replace is ticked, deletes the targets' existing
' discounts and exclusions first. It then inserts a copy of each discount for the chosen targets:
' one selected customer, every other customer whose type is not End User, or every customer of a
' chosen type. Each discount's exclusions are copied too, re-pointed at the new discount's SYSID.
' The Pop routines each fill a combo and a parallel form-level array from one table, and SaveData
' is the generic INSERT helper used for exclusion rows.
Imports ADODB
Imports BELLEROPHON.s3GBCode
Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' myCopyDiscMode must be exactly "ONE", "ALL" or "TYPE" in upper case. Any other value skips
    ''' every delete and leaves myMax at 0, so nothing is copied, yet the success message still
    ''' shows. myMsg is appended to the confirmation warning.
    ''' </summary>
    Private Sub CopyDiscStructure(ByVal myCopyDiscMode As String, ByVal myMsg As String)
        ' myCopyDiscMode = One, All, Type
        If s3GBCode.cMsgBox("Yes", "No", "Warning: This Procedure Cannot Be Undone. " & myMsg, "Please Confirm", False, False) = 1 Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim rs As New ADODB.Recordset
            Dim rs2 As New ADODB.Recordset
            ' lblSYSID.Text is concatenated as a numeric literal, so it must hold the source
            ' customer's numeric id.
            Dim strSQL As String = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & lblSYSID.Text
            ' A keyset cursor makes RecordCount available, which the inner copy loop uses as its
            ' bound.
            rs.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            Dim myMax As Int16
            Dim myLOOP As Int16
            Dim myROWS As Int64
            ' Get Count of records for the passed in discount mode
            If rs.RecordCount > 0 Then
                Try
                    Dim strSQL2 As String
                    Dim lRows As Int64
                    Dim lLOOP As Int16
                    Dim lSeed As Int64
                    strSQL2 = ""
                    Dim myOLECMD As New System.Data.OleDb.OleDbCommand
                    Dim mysConn As frmBellerophon = myDad
                    ' if mode = ONE, ALL or TYPE then need to delete existing customer disc
                    Dim blnZERODISC As Boolean = False
                    ' Replace mode clears the targets before copying. Without it, the copies are
                    ' added alongside whatever discounts the targets already have.
                    If chkboxReplace.Checked = True Then
                        If myCopyDiscMode = "ONE" Then
                            ' ONE targets the first selected row of lviewCustResults, whose first
                            ' column holds the customer id. A selection is required, or
                            ' SelectedItems(0) throws and control lands in the Catch.
                            DelData("s3CUSTOMERDISCOUNTS", "cCUSTID=" & lviewCustResults.SelectedItems(0).SubItems(0).Text)
                            DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cCUSTID=" & lviewCustResults.SelectedItems(0).SubItems(0).Text)
                        End If
                        If myCopyDiscMode = "ALL" Then
                            ' ALL clears every customer except the source, including End User
                            ' customers that the copy below skips.
                            DelData("s3CUSTOMERDISCOUNTS", "cCUSTID<>" & lblSYSID.Text)
                            DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cCUSTID<>" & lblSYSID.Text)
                        End If
                        If myCopyDiscMode = "TYPE" Then
                            ' TYPE passes a joined table expression and its own WHERE clause to
                            ' DelData. Only rows of customers whose type SYSID matches the chosen
                            ' type, apart from the source, are removed; the same is then done for
                            ' exclusions.
                            Dim myT As String = "s3CUSTOMERDISCOUNTS LEFT OUTER JOIN " & _
                                    "s3CUSTOMER ON s3CUSTOMERDISCOUNTS.cCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN " & _
                                    "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID"
                            ' arrCUSTTYPE is indexed by cboxCustTypeDisc.SelectedIndex, so a type
                            ' must be chosen and the array must follow the combo's item order.
                            Dim myW As String = "WHERE (s3CUSTOMERDISCOUNTS.cCUSTID <>" & lblSYSID.Text & ") AND (s3CUSTOMERTYPES.SYSID =" & arrCUSTTYPE(cboxCustTypeDisc.SelectedIndex).SYSID.ToString & ")"
                            DelData(myT, myW)
                            myT = "s3CUSTOMERDISCOUNTSEXCLUSIONS LEFT OUTER JOIN " & _
                                "s3CUSTOMER ON s3CUSTOMERDISCOUNTSEXCLUSIONS.cCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN " & _
                                "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID"
                            myW = "WHERE (s3CUSTOMERDISCOUNTSEXCLUSIONS.cCUSTID <>" & lblSYSID.Text & ") AND (s3CUSTOMERTYPES.SYSID =" & arrCUSTTYPE(cboxCustTypeDisc.SelectedIndex).SYSID.ToString & ")"
                            DelData(myT, myW)
                        End If
                    End If

                    ' Rewinds the source discounts for ONE mode, whose single pass never reaches
                    ' the rewind inside the outer loop.
                    rs.MoveFirst()
                    If myCopyDiscMode = "ONE" Then
                        myMax = 1
                        ' The id text is converted implicitly to Int64, and myMax of 1 makes the
                        ' outer loop run once for this customer.
                        lRows = lviewCustResults.SelectedItems(0).SubItems(0).Text
                    End If
                    If myCopyDiscMode = "ALL" Then
                        strSQL = "SELECT s3CUSTOMER.SYSID as CUSTSYSID, s3CUSTOMER.NAME as CUSTNAME, s3CUSTOMERTYPES.DESCRIPTION "
                        strSQL = strSQL & "FROM s3CUSTOMER LEFT OUTER JOIN "
                        strSQL = strSQL & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                        strSQL = strSQL & "WHERE (s3CUSTOMER.SYSID <> " & lblSYSID.Text & ") "
                        ' A customer whose type has no match has a NULL description; it is kept,
                        ' and only End User customers are dropped.
                        strSQL = strSQL & "AND (s3CUSTOMERTYPES.DESCRIPTION IS NULL OR s3CUSTOMERTYPES.DESCRIPTION <> 'End User')"

                        ' The rows of rs2 are the target customers, and their count sets both the
                        ' outer loop bound and the progress bar range.
                        rs2.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                        rs2.MoveFirst()
                        myMax = rs2.RecordCount
                        pb1.Visible = True
                        pb1.Minimum = 1
                        pb1.Maximum = myMax
                    End If
                    If myCopyDiscMode = "TYPE" Then
                        strSQL = "SELECT s3CUSTOMER.SYSID as CUSTSYSID, s3CUSTOMER.NAME as CUSTNAME, s3CUSTOMERTYPES.DESCRIPTION "
                        strSQL = strSQL & "FROM s3CUSTOMER LEFT OUTER JOIN "
                        strSQL = strSQL & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                        strSQL = strSQL & "WHERE (s3CUSTOMER.SYSID <> " & lblSYSID.Text & ") "
                        ' Unlike ALL, a customer with no matching type row cannot pass here, since
                        ' it also fails the type SYSID test.
                        strSQL = strSQL & "AND (s3CUSTOMERTYPES.DESCRIPTION <> 'End User') "
                        strSQL = strSQL & "AND (s3CUSTOMERTYPES.SYSID = " & arrCUSTTYPE(cboxCustTypeDisc.SelectedIndex).SYSID.ToString & ")"
                        rs2.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                        rs2.MoveFirst()
                        myMax = rs2.RecordCount
                        pb1.Visible = True
                        pb1.Minimum = 1
                        pb1.Maximum = myMax
                    End If

                    ' Outer loop: one pass per target customer, with lRows holding that customer's
                    ' id.
                    For myLOOP = 1 To myMax
                        If Not myCopyDiscMode = "ONE" Then
                            lRows = rs2.Fields("CUSTSYSID").Value
                            ' The source discounts are rewound for each target so every target
                            ' receives the full set.
                            rs.MoveFirst()
                            pb1.Value = myLOOP
                        End If
                        ' Inner loop: one INSERT per source discount row, advanced by rs.MoveNext
                        ' at the end.
                        For lLOOP = 1 To rs.RecordCount

                            ' Each copied discount gets a fresh SYSID from GetNewSeed. myROWS
                            ' keeps it so the exclusion copies below can point at the new
                            ' discount.
                            lSeed = GetNewSeed(myDad)
                            myROWS = lSeed.ToString
                            ' A discount with no start date is copied without its start and end
                            ' date columns, so both stay unset on the copy. blnZERODISC records
                            ' which column list was used.
                            If rs.Fields("cDISCOUNTSTARTDATE").Value Is DBNull.Value Then
                                blnZERODISC = True
                                strSQL2 = "INSERT INTO s3CUSTOMERDISCOUNTS (SYSID,cCUSTID,cDISCOUNT,"
                                strSQL2 = strSQL2 & "cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                            Else
                                blnZERODISC = False
                                strSQL2 = "INSERT INTO s3CUSTOMERDISCOUNTS (SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE,cDISCOUNTENDDATE,"
                                strSQL2 = strSQL2 & "cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                            End If

                            ' Values are appended in the same order as the column list chosen
                            ' above.
                            strSQL2 = strSQL2 & " VALUES (" & myROWS.ToString & ","
                            strSQL2 = strSQL2 & lRows.ToString & ","
                            ' Invariant culture keeps a decimal point in the discount, so 12.5
                            ' stays 12.5 rather than 12,5 under a comma-decimal locale. The text
                            ' ends with ,' ready for the start date.
                            strSQL2 = strSQL2 & Convert.ToString(rs.Fields("cDISCOUNT").Value, System.Globalization.CultureInfo.InvariantCulture) & ",'"
                            If Not blnZERODISC Then
                                Dim myQDate As Date = rs.Fields("cDISCOUNTSTARTDATE").Value
                                Dim myADate As Date = rs.Fields("cDISCOUNTENDDATE").Value
                                ' Dates are written as MM/dd/yyyy regardless of the user's locale.
                                ' The end date is read whenever a start date exists.
                                strSQL2 = strSQL2 & Format(myQDate, "MM/dd/yyyy") & "','"
                                strSQL2 = strSQL2 & Format(myADate, "MM/dd/yyyy") & "',"
                            Else
                                ' Without dates the trailing quote is trimmed, e.g. "VALUES
                                ' (9001,42,12.5,'" becomes "VALUES (9001,42,12.5," so cORDTYPE
                                ' follows directly.
                                strSQL2 = Microsoft.VisualBasic.Left(strSQL2, Len(strSQL2) - 1)
                            End If
                            strSQL2 = strSQL2 & s3GBCode.FixNullInt(rs.Fields("cORDTYPE").Value).ToString & ","
                            strSQL2 = strSQL2 & s3GBCode.FixNullInt(rs.Fields("cPRODTYPE").Value).ToString & ","
                            strSQL2 = strSQL2 & s3GBCode.FixNullInt(rs.Fields("cRANGETYPE").Value).ToString & ","
                            ' The current user is recorded as both adder and last updater, and
                            ' both timestamps get the same minute-precision time.
                            strSQL2 = strSQL2 & myDad.UserId.ToString & ",'"
                            strSQL2 = strSQL2 & Format(Now(), "MM/dd/yyyy HH:mm") & "',"
                            strSQL2 = strSQL2 & myDad.UserId.ToString & ",'"
                            strSQL2 = strSQL2 & Format(Now(), "MM/dd/yyyy HH:mm") & "')"
                            myOLECMD.CommandText = strSQL2
                            myOLECMD.Connection = mysConn.myOleConnection
                            ' ExecuteScalar only runs the INSERT; its result is not used.
                            myOLECMD.ExecuteScalar()

                            ' Exclusions are looked up by the source discount's SYSID. Each copy
                            ' is re-keyed to the target customer (lRows) and the new discount
                            ' (myROWS), keeping only cPRODTYPE from the original.
                            Dim myRSex As ADODB.Recordset
                            ' now do the customerdiscount exclusions
                            myRSex = GetData("s3CUSTOMERDISCOUNTSEXCLUSIONS", _
                                "*", "cDISCSYSID=" & rs.Fields("SYSID").Value.ToString)
                            If myRSex.RecordCount > 0 Then
                                myRSex.MoveFirst()
                                ' All exclusion values are numeric, so SaveData receives them
                                ' without quotes.
                                Dim strEXFields As String = "SYSID,cCUSTID,cDISCSYSID,cPRODTYPE"
                                Dim strEXValues As String = ""
                                Dim strSEX As String
                                While Not myRSex.EOF
                                    strEXValues = ""
                                    ' Each exclusion copy also takes its own new seed for SYSID.
                                    lSeed = GetNewSeed(myDad)
                                    strSEX = lSeed.ToString
                                    strEXValues = strEXValues & strSEX & ","
                                    strEXValues = strEXValues & lRows.ToString & ","
                                    strEXValues = strEXValues & myROWS.ToString & ","
                                    strEXValues = strEXValues & myRSex.Fields("cPRODTYPE").Value.ToString
                                    SaveData("s3CUSTOMERDISCOUNTSEXCLUSIONS", strEXFields, strEXValues)
                                    myRSex.MoveNext()
                                End While
                            End If
                            ' A failure while closing the exclusion recordset is ignored, so it
                            ' cannot abort the copy.
                            Try
                                myRSex.Close()
                            Catch ex As Exception

                            End Try
                            rs.MoveNext()
                        Next
                        ' Moves to the next target customer; ONE mode has no rs2 rows to advance.
                        If Not myCopyDiscMode = "ONE" Then
                            rs2.MoveNext()
                        End If
                    Next
                    pb1.Visible = False
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    s3GBCode.cMsgBoxOK("Ok", "The Discount Structure has been Changed Successfully.", "Complete", False, False)
                Catch ex As Exception
                    ' Any exception from the deletes, queries or inserts ends the whole copy here.
                    ' This method does not undo rows already written before the failure.
                    s3GBCode.cMsgBoxOK("Ok", "Error Copying Discount.", "Error", False, False)
                End Try
            Else
                s3GBCode.cMsgBoxOK("Ok", "There are no Discounts Saved for this Customer to Add/Replace From.", "Error", False, False)
            End If
            ' rs2 is opened only in ALL and TYPE modes, so it is closed only when it is actually
            ' open.
            If Not myCopyDiscMode = "ONE" AndAlso rs2.State = ADODB.ObjectStateEnum.adStateOpen Then
                rs2.Close()
            End If
            rs.Close()
        End If
    End Sub

    Private Sub dtpStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        ' Clamps the start date to the end date. The change re-raises this event, but the test is
        ' then false.
        If dtpStartDate.Value > dtpEndDate.Value Then dtpStartDate.Value = dtpEndDate.Value

    End Sub

    Private Sub dtpEndDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        ' Likewise keeps the end date from falling before the start date.
        If dtpEndDate.Value < dtpStartDate.Value Then dtpEndDate.Value = dtpStartDate.Value
    End Sub

    Private Sub cboxCustTypeDisc_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustTypeDisc.DropDown
        ' The customer type list is reloaded every time the list drops down.
        PopCustTypes(cboxCustTypeDisc)
    End Sub

    Private Sub cboxCustTypeDisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxCustTypeDisc.KeyPress
        ' Marking every key press handled stops typing, so a type can only be picked from the
        ' list.
        e.Handled = True
    End Sub

    Private Sub txtTelno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelno.TextChanged

    End Sub

    Private Sub cboxCredCode_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCredCode.DropDown
        PopCredCodes(cboxCredCode)
    End Sub

    Private Sub PopCredCodes(ByVal myComboBox As ComboBox)
        ' populate array firstly
        Dim rsVB As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM s3CUSTOMERCREDIT"
        rsVB.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        ' With no rows, the combo and arrCREDITCODE keep their previous contents.
        If rsVB.RecordCount > 0 Then
            rsVB.MoveFirst()
            myComboBox.Items.Clear()
            ' ReDim gives slots 0 to RecordCount, but only 0 to RecordCount-1 are filled, in step
            ' with the combo items. Item i and arrCREDITCODE(i) therefore describe the same credit
            ' code.
            ReDim arrCREDITCODE(rsVB.RecordCount)
            Dim i As Int16
            For i = 0 To rsVB.RecordCount - 1
                arrCREDITCODE(i).SYSID = rsVB.Fields("SYSID").Value
                arrCREDITCODE(i).CODE = rsVB.Fields("cCODE").Value
                arrCREDITCODE(i).TERMS = rsVB.Fields("cTERMS").Value
                myComboBox.Items.Add(rsVB.Fields("cCODE").Value)
                rsVB.MoveNext()
            Next
        End If
        rsVB.Close()
    End Sub

    Private Sub cboxManagerCode_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxManagerCode.DropDown
        ' sender is the combo that raised the event, and it is passed on as the ComboBox to fill.
        PopManagerCodes(sender)
    End Sub

    Private Sub PopManagerCodes(ByVal myComboBox As ComboBox)
        ' populate array firstly
        Dim rsVB As New ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM s3MANAGERCODES"
        rsVB.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rsVB.RecordCount > 0 Then
            rsVB.MoveFirst()
            myComboBox.Items.Clear()
            ' arrMANAGERCODE stays parallel to the combo items, and mSTAFFCODE serves as both the
            ' stored CODE and the displayed text.
            ReDim arrMANAGERCODE(rsVB.RecordCount)
            Dim i As Int16
            For i = 0 To rsVB.RecordCount - 1
                arrMANAGERCODE(i).SYSID = rsVB.Fields("SYSID").Value
                arrMANAGERCODE(i).CODE = rsVB.Fields("mSTAFFCODE").Value
                myComboBox.Items.Add(rsVB.Fields("mSTAFFCODE").Value)
                rsVB.MoveNext()
            Next
        End If
        rsVB.Close()
    End Sub

    Private Sub cboxCountryCode_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCountryCode.DropDown
        PopCountryCodes(sender)
    End Sub

    Private Sub PopCountryCodes(ByVal myComboBox As ComboBox)
        ' populate array firstly
        Dim rsVB As New ADODB.Recordset
        Dim strSQL As String
        ' Ordering by code lists the combo and arrCOUNTRYCODE alphabetically, index for index.
        strSQL = "SELECT * FROM s3COUNTRYCODES ORDER BY cCODE ASC"
        rsVB.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rsVB.RecordCount > 0 Then
            rsVB.MoveFirst()
            myComboBox.Items.Clear()
            ReDim arrCOUNTRYCODE(rsVB.RecordCount)
            Dim i As Int16
            For i = 0 To rsVB.RecordCount - 1
                arrCOUNTRYCODE(i).SYSID = rsVB.Fields("SYSID").Value
                arrCOUNTRYCODE(i).CODE = rsVB.Fields("cCODE").Value
                myComboBox.Items.Add(rsVB.Fields("cCODE").Value)
                rsVB.MoveNext()
            Next
        End If
        rsVB.Close()
    End Sub

    Private Sub cboxManagerCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxManagerCode.KeyUp
        s3GBCode.AutoComplete(cboxManagerCode, e)
    End Sub

    Private Sub cboxManagerCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxManagerCode.SelectedIndexChanged
        ' The flag is raised only when editing an existing customer; selections made in new-record
        ' mode do not set it.
        If Not myNewMode Then myManagerCodeUpdated = True
    End Sub

    Private Sub cboxCountryCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCountryCode.KeyUp
        s3GBCode.AutoComplete(cboxCountryCode, e)
    End Sub


    Private Sub cboxCountryCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCountryCode.SelectedIndexChanged
        ' Same rule as the manager code flag: only an existing customer is marked updated.
        If Not myNewMode Then myCountryCodeUpdated = True
    End Sub

    Private Sub cboxCredCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCredCode.KeyUp
        s3GBCode.AutoComplete(cboxCredCode, e)
    End Sub

    Private Sub cboxCredCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCredCode.SelectedIndexChanged
        If Not myNewMode Then myCreditCodeUpdated = True
    End Sub


    Private Sub cboxSourceMaster_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSourceMaster.SelectedIndexChanged
        If Not myNewMode Then mySourceMasterUpdated = True
    End Sub

    Private Sub cboxSourceDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSourceDetail.SelectedIndexChanged
        If Not myNewMode Then mySourceDetailUpdated = True
    End Sub

    Private Sub txtCreditLimit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCreditLimit.KeyUp

    End Sub

    Private Sub txtCreditLimit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditLimit.TextChanged

    End Sub

    Private Sub cboxStatus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxStatus.KeyUp
        s3GBCode.AutoComplete(cboxStatus, e)
    End Sub

    Private Sub cboxTitle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxTitle.KeyUp
        s3GBCode.AutoComplete(cboxTitle, e)
    End Sub

    Private Sub cboxTitle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxTitle.SelectedIndexChanged

    End Sub

    Private Sub btnFindPCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPCode.Click
        ' At least three non-blank characters are required before searching, to limit the number
        ' of results.
        If Len(Trim(txtPostCode.Text)) > 2 Then
            ' launch db picker
            Try
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' Prefix search: entering AB1 queries PCD LIKE 'AB1%', and single quotes are
                ' doubled so they stay inside the literal. The selected columns match the five
                ' list columns, so SubItems(0) to (4) are post code, street, locality, town and
                ' county.
                Dim str As String = "SELECT PCD,STR,DLO,TWN,CTT FROM s3UKPOST WHERE PCD LIKE '" & Replace(Trim(txtPostCode.Text), "'", "''") & "%' ORDER BY PCD ASC"
                Dim lv As New System.Windows.Forms.ListView
                lv.Columns.Add("Post Code", 20, HorizontalAlignment.Left)
                lv.Columns.Add("Street", 30, HorizontalAlignment.Left)
                lv.Columns.Add("Locality", 30, HorizontalAlignment.Left)
                lv.Columns.Add("Town", 30, HorizontalAlignment.Left)
                lv.Columns.Add("County", 30, HorizontalAlignment.Left)
                ' DbPicker gets the column layout and the query, and the ListView it returns is
                ' read for the user's ticked row.
                Dim lvx As System.Windows.Forms.ListView = s3GBCode.DbPicker("Tick a Code or Click Ok to Exit", myDad.myConnection, lv, str, False)
                System.Windows.Forms.Cursor.Current = Cursors.Default
                If lvx.Items.Count > 0 Then

                    ' Determine the checked item
                    Dim myCount, iLOOP As Integer
                    ' -1 means nothing is ticked. When several rows are ticked, the last one wins.
                    myCount = -1
                    For iLOOP = 0 To lvx.Items.Count - 1
                        If lvx.Items(iLOOP).Checked Then
                            myCount = iLOOP
                        End If
                    Next
                    If myCount > -1 Then
                        ' The address fields and post code are cleared before being refilled from
                        ' the ticked row.
                        txtAdd2.Text = ""
                        txtAdd3.Text = ""
                        txtAdd4.Text = ""
                        txtAdd5.Text = ""
                        txtPostCode.Text = ""
                        txtAdd2.Text = Trim(lvx.Items(myCount).SubItems(1).Text)
                        txtAdd3.Text = Trim(lvx.Items(myCount).SubItems(2).Text)
                        txtAdd4.Text = Trim(lvx.Items(myCount).SubItems(3).Text)
                        txtAdd5.Text = Trim(lvx.Items(myCount).SubItems(4).Text)
                        txtPostCode.Text = Trim(lvx.Items(myCount).SubItems(0).Text)
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "The Post Code was not Found.", "Post Code Not Found", False, False)
                End If
                ' Both list views are disposed after use. If nothing was ticked, the address
                ' fields keep their previous values.
                lvx.Dispose()
                lv.Dispose()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Populating List of Post Codes.", "Error", False, False)
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", "Please Enter more Post Code letters to search on as there will be to many results returned.", "Error", False, False)
        End If

    End Sub

    Private Sub txtPostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPostCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the post code box runs the same search as the button.
            btnFindPCode.PerformClick()
        End If
    End Sub

    Private Sub chkboxExclude_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxExclude.CheckedChanged
        ' The product type list appears only while chkboxProdType is unchecked. Otherwise the tick
        ' is undone, which re-raises this event and hides the list.
        If chkboxExclude.Checked Then

            If chkboxProdType.Checked = False Then
                lviewProdTypes.Visible = True
                ' The list is refreshed from the database every time the box is ticked.
                PopProdTypesLISTView()
            Else
                chkboxExclude.Checked = False
            End If
        Else
            lviewProdTypes.Visible = False
        End If
    End Sub


    Private Sub PopProdTypesLISTView()
        Try
            Dim rsTEMP As New ADODB.Recordset
            Dim lstView As ListViewItem
            Dim strSQL As String = ""
            Dim strLabel As String = ""

            strSQL = "SELECT * FROM s3STOCKTYPES"
            rsTEMP.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            lviewProdTypes.Items.Clear()
            If rsTEMP.RecordCount > 0 Then
                rsTEMP.MoveFirst()
                While Not rsTEMP.EOF
                    ' Each row shows the type code, with the description and SYSID as SubItems 1
                    ' and 2.
                    strLabel = rsTEMP.Fields("sTYPECODE").Value
                    lstView = New ListViewItem(strLabel)
                    lstView.SubItems.Add(rsTEMP.Fields("sTYPEDESC").Value)
                    lstView.SubItems.Add(rsTEMP.Fields("SYSID").Value)
                    lviewProdTypes.Items.AddRange(New ListViewItem() {lstView})
                    rsTEMP.MoveNext()
                End While
            End If
            rsTEMP.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Product Types.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one INSERT from a table name, a comma-separated column list and a matching value
    ''' list. Values are inserted verbatim, so text values must already carry their quotes.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim strSQL As String
        strSQL = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myOLECMD As New System.Data.OleDb.OleDbCommand
        myOLECMD.CommandText = strSQL
        myOLECMD.Connection = myDad.myOleConnection
        myOLECMD.ExecuteScalar()
    End Sub

End Class
