' Copies the discount rows of the customer shown in lblSYSID, with each discount's product-type
' exclusions, to other customers. The target is one customer picked in lviewCustResults, every
' non-End-User customer of the type chosen in cboxCustTypeDisc, or every non-End-User customer,
' and the targets' own discounts can be deleted first. The rest of the form's handlers keep the
' date pickers in order, refill lookup combo boxes and their parallel arrays each time a list
' drops down, and set "updated" flags when editing. They also fill address boxes from a post code
' search and show a product-type list for exclusions. Reads go through ADODB recordsets on
' myDad.myConnection, and writes go through OleDb commands on myOleConnection, with SaveData as
' the shared insert helper.
Imports System.Data.OleDb


Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form


#Region "Code"

    
#Region "Copy_Discounts"

    ''' <summary>
    ''' myCopyDiscMode is compared against the exact strings "ONE", "TYPE" and "ALL", so any other
    ''' value copies nothing. myMsg is added to the warning text, and the procedure only proceeds
    ''' when cMsgBox returns 1 for the first (Yes) button.
    ''' </summary>
    Private Sub CopyDiscStructure(ByVal myCopyDiscMode As String, ByVal myMsg As String)
        'myCopyDiscMode will be one of ONE - from One Customer TYPE - From same Type ALL - From ALL customers
        'Get agreement
        Dim myRows As Short
        Dim myCount As Long
        Dim myCustSysId As Long
        If s3GBCode.cMsgBox("Yes", "No", "Warning: This Procedure Cannot Be Undone. " & myMsg, "Please Confirm", False, False) = 1 Then
            Cursor.Current = Cursors.WaitCursor
            Dim rs As New ADODB.Recordset
            Dim rs1 As New ADODB.Recordset
            Dim sqlstring As String

            ' Loads the source customer's discounts. Every target later receives this whole set.
            sqlstring = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID=" & lblSYSID.Text
            rs.Open(sqlstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            ' The source is checked before anything is deleted, so a customer with no discounts
            ' never causes the targets' rows to be wiped.
            If rs.RecordCount > 0 Then
                Try

                    Dim myInsString As String = ""
                    Dim myConn As New OleDb.OleDbCommand
                    Dim myFrmBellerophon As frmBellerophon = myDad
                    Dim myIsCreditLimit As Boolean = False
                    ' With Replace ticked, the targets' discounts and exclusions are deleted
                    ' before the copy. Without it, the copied rows are added beside whatever the
                    ' targets already have.
                    If chkboxReplace.Checked = True Then
                        'Replace from start of table 
                        If myCopyDiscMode = "ONE" Then
                            'delete all from customer
                            DelData("s3CUSTOMERDISCOUNTS", "cCUSTID=" & lviewCustResults.SelectedItems(0).SubItems(0).Text)
                            ' The ONE target is the first column of the first selected row in
                            ' lviewCustResults, so a row must be selected or SelectedItems(0)
                            ' throws.
                            DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cCUSTID=" & lviewCustResults.SelectedItems(0).SubItems(0).Text)
                        End If
                        If myCopyDiscMode = "ALL" Then
                            'delete all 
                            DelData("s3CUSTOMERDISCOUNTS", "cCUSTID<>" & lblSYSID.Text)
                            DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cCUSTID<>" & lblSYSID.Text)
                        End If
                        If myCopyDiscMode = "TYPE" Then
                            Dim myTables As String
                            myTables = "s3CUSTOMERDISCOUNTS LEFT OUTER JOIN s3CUSTOMER ON s3CUSTOMERDISCOUNTS.cCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID"
                            Dim myWheres As String
                            ' arrCUSTTYPE is indexed by the combo's SelectedIndex and relies on
                            ' PopCustTypes keeping the array in the same order as the combo items.
                            ' DelData receives the joined table expression and a WHERE clause that
                            ' already includes its keyword.
                            myWheres = "WHERE (s3CUSTOMERDISCOUNTS.cCUSTID <>" & lblSYSID.Text & ") AND (s3CUSTOMERTYPES.SYSID =" & arrCUSTTYPE(cboxCustTypeDisc.SelectedIndex).SYSID.ToString & ")"
                            DelData(myTables, myWheres)
                            myTables = "s3CUSTOMERDISCOUNTSEXCLUSIONS LEFT OUTER JOIN s3CUSTOMER ON s3CUSTOMERDISCOUNTSEXCLUSIONS.cCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID"
                            myWheres = "WHERE (s3CUSTOMERDISCOUNTSEXCLUSIONS.cCUSTID <>" & lblSYSID.Text & ") AND (s3CUSTOMERTYPES.SYSID =" & arrCUSTTYPE(cboxCustTypeDisc.SelectedIndex).SYSID.ToString & ")"
                            DelData(myTables, myWheres)
                        End If
                    End If

                    ' Rewinds the source before the first pass, because the RecordCount check left
                    ' the cursor position unused.
                    rs.MoveFirst()
                    If myCopyDiscMode = "ONE" Then
                        ' ONE mode makes a single outer pass and takes its target id from the
                        ' list, so rs1 is never opened.
                        myRows = 1
                        myCustSysId = CLng(lviewCustResults.SelectedItems(0).SubItems(0).Text)
                    End If
                    If myCopyDiscMode = "ALL" Then
                        ' Builds the target list: every customer except the source whose type
                        ' description is not 'End User'.
                        sqlstring = "SELECT s3CUSTOMER.SYSID as CUSTSYSID, s3CUSTOMER.NAME as CUSTNAME, s3CUSTOMERTYPES.DESCRIPTION "
                        sqlstring &= "FROM s3CUSTOMER LEFT OUTER JOIN "
                        sqlstring &= "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                        sqlstring &= "WHERE (s3CUSTOMER.SYSID <> " & lblSYSID.Text & ") "
                        sqlstring &= "AND (s3CUSTOMERTYPES.DESCRIPTION <> 'End User')"
                        rs1.Open(sqlstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                        rs1.MoveFirst()
                        ' myRows is a Short and sizes both the outer loop and the progress bar.
                        ' Minimum 1 with Maximum myRows matches pb1.Value = i, which runs from 1
                        ' to myRows.
                        myRows = rs1.RecordCount
                        pb1.Visible = True
                        pb1.Minimum = 1
                        pb1.Maximum = myRows
                    End If
                    If myCopyDiscMode = "TYPE" Then
                        sqlstring = "SELECT s3CUSTOMER.SYSID as CUSTSYSID, s3CUSTOMER.NAME as CUSTNAME, s3CUSTOMERTYPES.DESCRIPTION "
                        sqlstring &= "FROM s3CUSTOMER LEFT OUTER JOIN "
                        sqlstring &= "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                        sqlstring &= "WHERE (s3CUSTOMER.SYSID <> " & lblSYSID.Text & ") "
                        sqlstring &= "AND (s3CUSTOMERTYPES.DESCRIPTION <> 'End User') "
                        sqlstring &= "AND (s3CUSTOMERTYPES.SYSID = " & arrCUSTTYPE(cboxCustTypeDisc.SelectedIndex).SYSID.ToString & ")"
                        rs1.Open(sqlstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                        rs1.MoveFirst()
                        myRows = rs1.RecordCount
                        pb1.Visible = True
                        pb1.Minimum = 1
                        pb1.Maximum = myRows
                    End If
                    ' The outer loop walks the targets and the inner loop walks the source
                    ' discounts, so N targets with M discounts produce N×M inserts.
                    For i As Short = 1 To myRows
                        If myCopyDiscMode <> "ONE" Then
                            myCustSysId = CLng(rs1.Fields("CUSTSYSID").Value)
                            ' The source recordset is rewound for each target so every target gets
                            ' the full set and not just what is left from the previous pass.
                            rs.MoveFirst()
                            pb1.Value = i
                        End If

                        For ii As Short = 1 To rs.RecordCount
                            ' Each copied discount gets a fresh SYSID from GetNewSeed. myCount
                            ' keeps that id so the copied exclusions can point at the new
                            ' discount.
                            Dim myNewSeed As Long = s3GBCode.GetNewSeed(myDad)
                            myCount = CLng(myNewSeed.ToString)
                            Dim myDateS As Date
                            Dim myDateE As Date
                            ' A null start date makes the row be treated as one without a date
                            ' range, and the INSERT then leaves out both date columns.
                            If rs.Fields("cDISCOUNTSTARTDATE").Value Is System.DBNull.Value Then
                                myIsCreditLimit = True
                                myInsString = "INSERT INTO s3CUSTOMERDISCOUNTS (SYSID,cCUSTID,cDISCOUNT,"
                                myInsString &= "cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                            Else
                                myIsCreditLimit = False
                                myInsString = "INSERT INTO s3CUSTOMERDISCOUNTS (SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE,cDISCOUNTENDDATE,"
                                myInsString &= "cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                            End If

                            myInsString &= " VALUES (" & myCount.ToString & ","
                            myInsString &= myCustSysId.ToString & ","
                            ' Uses the invariant culture so the discount is written with a dot
                            ' decimal separator whatever the machine's locale is.
                            myInsString &= Convert.ToString(rs.Fields("cDISCOUNT").Value, System.Globalization.CultureInfo.InvariantCulture) & ",'"
                            If myIsCreditLimit = False Then
                                myDateS = CDate(rs.Fields("cDISCOUNTSTARTDATE").Value)
                                myDateE = CDate(rs.Fields("cDISCOUNTENDDATE").Value)
                                ' Dates are written quoted in MM/dd/yyyy form, and the end date is
                                ' read without its own null check.
                                myInsString &= Format(myDateS, "MM/dd/yyyy") & "','"
                                myInsString &= Format(myDateE, "MM/dd/yyyy") & "',"
                            Else
                                ' The string ends in ",'" after the discount value, and dropping
                                ' the last character removes the quote. For example, "VALUES
                                ' (501,42,2.5,'" becomes "VALUES (501,42,2.5," so the order type
                                ' follows directly.
                                myInsString = Strings.Left(myInsString, Len(myInsString) - 1)
                            End If

                            ' FixNullInt turns the order, product and range type values into
                            ' integers before they are concatenated.
                            myInsString &= s3GBCode.FixNullInt(rs.Fields("cORDTYPE").Value).ToString & ","
                            myInsString &= s3GBCode.FixNullInt(rs.Fields("cPRODTYPE").Value).ToString & ","
                            myInsString &= s3GBCode.FixNullInt(rs.Fields("cRANGETYPE").Value).ToString & ","
                            ' Both the added-by and last-updated columns get the current user and
                            ' the same minute-precision timestamp.
                            myInsString &= myDad.UserId.ToString & ",'"
                            myInsString &= Format(Now(), "MM/dd/yyyy HH:mm") & "',"
                            myInsString &= myDad.UserId.ToString & ",'"
                            myInsString &= Format(Now(), "MM/dd/yyyy HH:mm") & "')"

                            myConn.CommandText = myInsString
                            ' myFrmBellerophon is the same myDad object typed as frmBellerophon,
                            ' which is used here to reach myOleConnection.
                            myConn.Connection = myFrmBellerophon.myOleConnection
                            myConn.ExecuteScalar()

                            ' Fetches the exclusions linked to the source discount by its SYSID.
                            ' Each copy gets a new SYSID, the target customer id and cDISCSYSID
                            ' set to the new discount id held in myCount.
                            Dim rsExclude As ADODB.Recordset = GetData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "*", "cDISCSYSID=" & rs.Fields("SYSID").Value.ToString)
                            If rsExclude.RecordCount > 0 Then
                                rsExclude.MoveFirst()
                                Dim myFields As String = "SYSID,cCUSTID,cDISCSYSID,cPRODTYPE"
                                Dim myValues As String = ""
                                While Not rsExclude.EOF
                                    myValues = ""
                                    Dim myExcSeed As Long = s3GBCode.GetNewSeed(myDad)
                                    Dim myExcCount As String = myExcSeed.ToString
                                    myValues &= myExcCount & ","
                                    myValues &= myCustSysId.ToString & ","
                                    myValues &= myCount.ToString & ","
                                    ' The product type value is written unquoted, so it must be
                                    ' numeric for the INSERT built by SaveData.
                                    myValues &= rsExclude.Fields("cPRODTYPE").Value.ToString
                                    SaveData("s3CUSTOMERDISCOUNTSEXCLUSIONS", myFields, myValues)
                                    rsExclude.MoveNext()
                                End While
                            End If
                            ' A failure while closing the exclusion recordset is ignored so the
                            ' copy carries on.
                            Try
                                rsExclude.Close()
                            Catch ex As Exception
                            End Try
                            rs.MoveNext()
                        Next

                        If myCopyDiscMode <> "ONE" Then
                            ' Moves to the next target only in TYPE or ALL mode, because rs1 is
                            ' never opened in ONE mode.
                            rs1.MoveNext()
                        End If
                    Next
                    pb1.Visible = False
                    Cursor.Current = Cursors.Default
                    s3GBCode.cMsgBoxOK("Ok", "The Discount Structure has been Changed Successfully.", "Complete", False, False)
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Copying Discount.", "Error", False, False)
                End Try
            Else
                s3GBCode.cMsgBoxOK("Ok", "There are no Discounts Saved for this Customer to Add/Replace From.", "Error", False, False)
            End If
            ' rs1 is closed only if it was opened, which happens only in the TYPE and ALL branches
            ' after the source check passed.
            If myCopyDiscMode <> "ONE" AndAlso rs1.State = ADODB.ObjectStateEnum.adStateOpen Then
                rs1.Close()
            End If
            rs.Close()
        End If
    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Keeps the start date no later than the end date. Setting Value raises ValueChanged again,
    ''' but the second time the condition is false, so it stops.
    ''' </summary>
    Private Sub dtpStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        If dtpStartDate.Value > dtpEndDate.Value Then
            dtpStartDate.Value = dtpEndDate.Value
        End If
    End Sub

    ''' <summary>
    ''' The mirror rule pulls the end date up to the start date when it is moved earlier.
    ''' </summary>
    Private Sub dtpEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        If dtpEndDate.Value < dtpStartDate.Value Then
            dtpEndDate.Value = dtpStartDate.Value
        End If
    End Sub

    Private Sub cboxCustTypeDisc_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustTypeDisc.DropDown
        ' Refilling on every drop-down keeps arrCUSTTYPE in step with the combo items that the
        ' TYPE copy indexes into.
        PopCustTypes(Me.cboxCustTypeDisc)
    End Sub

    Private Sub cboxCustTypeDisc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxCustTypeDisc.KeyPress
        ' Swallows every key press so a customer type can only be chosen from the list.
        e.Handled = True
    End Sub

    Private Sub txtTelno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelno.TextChanged

    End Sub

    Private Sub cboxCredCode_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCredCode.DropDown
        PopCredCodes(cboxCredCode)
    End Sub

    ''' <summary>
    ''' Rebuilds the combo items and arrCREDITCODE together, so combo index i matches array element
    ''' i. ReDim to RecordCount gives one more slot than there are rows, and that last slot stays
    ''' empty. When the table has no rows, both the combo and the array are left as they were.
    ''' </summary>
    Private Sub PopCredCodes(ByVal myComboBox As ComboBox)
        Dim rs As New ADODB.Recordset
        Dim sqlstring As String
        sqlstring = "SELECT * FROM s3CUSTOMERCREDIT"
        rs.Open(sqlstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            Dim i As Short
            rs.MoveFirst()
            myComboBox.Items.Clear()
            ReDim arrCREDITCODE(rs.RecordCount)
            For i = 0 To rs.RecordCount - 1
                arrCREDITCODE(i).SYSID = rs.Fields("SYSID").Value
                arrCREDITCODE(i).CODE = rs.Fields("cCODE").Value
                arrCREDITCODE(i).TERMS = rs.Fields("cTERMS").Value
                myComboBox.Items.Add(rs.Fields("cCODE").Value)
                rs.MoveNext()
            Next
        End If
        rs.Close()
    End Sub

    Private Sub cboxManagerCode_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxManagerCode.DropDown
        ' sender is passed where a ComboBox is expected, which works because this handler is wired
        ' only to cboxManagerCode.
        PopManagerCodes(sender)
    End Sub

    ''' <summary>
    ''' Same pattern as PopCredCodes: the mSTAFFCODE values fill both the combo and arrMANAGERCODE,
    ''' keeping their positions aligned.
    ''' </summary>
    Private Sub PopManagerCodes(ByVal myComboBox As ComboBox)
        Dim rs As New ADODB.Recordset
        Dim sqlstring As String
        sqlstring = "SELECT * FROM s3MANAGERCODES"
        rs.Open(sqlstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            Dim i As Short
            rs.MoveFirst()
            myComboBox.Items.Clear()
            ReDim arrMANAGERCODE(rs.RecordCount)
            For i = 0 To rs.RecordCount - 1
                arrMANAGERCODE(i).SYSID = rs.Fields("SYSID").Value
                arrMANAGERCODE(i).CODE = rs.Fields("mSTAFFCODE").Value
                myComboBox.Items.Add(rs.Fields("mSTAFFCODE").Value)
                rs.MoveNext()
            Next
        End If
        rs.Close()
    End Sub

    Private Sub cboxCountryCode_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCountryCode.DropDown
        PopCountryCodes(sender)
    End Sub

    Private Sub PopCountryCodes(ByVal myComboBox As ComboBox)
        Dim rs As New ADODB.Recordset
        Dim sqlstring As String
        ' Sorted by cCODE, so arrCOUNTRYCODE and the combo share that alphabetical order.
        sqlstring = "SELECT * FROM s3COUNTRYCODES ORDER BY cCODE ASC"
        rs.Open(sqlstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            Dim i As Short
            rs.MoveFirst()
            myComboBox.Items.Clear()
            ReDim arrCOUNTRYCODE(rs.RecordCount)
            For i = 0 To rs.RecordCount - 1
                arrCOUNTRYCODE(i).SYSID = rs.Fields("SYSID").Value
                arrCOUNTRYCODE(i).CODE = rs.Fields("cCODE").Value
                myComboBox.Items.Add(rs.Fields("cCODE").Value)
                rs.MoveNext()
            Next
        End If
        rs.Close()
    End Sub

    Private Sub cboxManagerCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxManagerCode.KeyUp
        Try
            ' AutoComplete only runs when the list holds items, and any error it raises is
            ' ignored.
            If cboxManagerCode.Items.Count > 0 Then
                s3GBCode.AutoComplete(cboxManagerCode, e)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cboxManagerCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxManagerCode.SelectedIndexChanged
        ' The flag is raised only while editing an existing customer (myNewMode False), not while
        ' a new one is being entered.
        If myNewMode = False Then
            myManagerCodeUpdated = True
        End If
    End Sub

    Private Sub cboxCountryCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCountryCode.KeyUp
        s3GBCode.AutoComplete(cboxCountryCode, e)
    End Sub

    Private Sub cboxCountryCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCountryCode.SelectedIndexChanged
        If myNewMode = False Then
            myCountryCodeUpdated = True
        End If
    End Sub

    Private Sub cboxCredCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxCredCode.KeyUp
        s3GBCode.AutoComplete(cboxCredCode, e)
    End Sub

    Private Sub cboxCredCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCredCode.SelectedIndexChanged
        If myNewMode = False Then
            myCreditCodeUpdated = True
        End If
    End Sub

    Private Sub cboxSourceMaster_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSourceMaster.SelectedIndexChanged
        If myNewMode = False Then
            mySourceMasterUpdated = True
        End If
    End Sub

    Private Sub cboxSourceDetail_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSourceDetail.SelectedIndexChanged
        If myNewMode = False Then
            mySourceDetailUpdated = True
        End If
    End Sub

    Private Sub txtCreditLimit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCreditLimit.KeyUp

    End Sub

    Private Sub txtCreditLimit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCreditLimit.TextChanged

    End Sub

    Private Sub cboxStatus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxStatus.KeyUp
        s3GBCode.AutoComplete(cboxStatus, e)
    End Sub

    Private Sub cboxTitle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxTitle.KeyUp
        s3GBCode.AutoComplete(cboxTitle, e)
    End Sub

    Private Sub cboxTitle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTitle.SelectedIndexChanged

    End Sub

    Private Sub btnFindPCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindPCode.Click
        ' The search needs more than two characters after trimming. Quotes are doubled and the
        ' text is used as a LIKE prefix, so "AB1" matches every post code beginning with AB1.
        If Len(Trim(txtPostCode.Text)) > 2 Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Dim mySQLStr As String = "SELECT PCD,STR,DLO,TWN,CTT FROM s3UKPOST WHERE PCD LIKE '" & Replace(Trim(txtPostCode.Text), "'", "''") & "%' ORDER BY PCD ASC"
                Dim mylview As New ListView
                mylview.Columns.Add("Post Code", 20, HorizontalAlignment.Left)
                mylview.Columns.Add("Street", 30, HorizontalAlignment.Left)
                mylview.Columns.Add("Locality", 30, HorizontalAlignment.Left)
                mylview.Columns.Add("Town", 30, HorizontalAlignment.Left)
                mylview.Columns.Add("County", 30, HorizontalAlignment.Left)
                Dim myCompPostCodeLV As ListView = _
                s3GBCode.DbPicker("Tick a Code or Click Ok to Exit", myDad.myConnection, mylview, mySQLStr, False)
                Cursor.Current = Cursors.Default
                If myCompPostCodeLV.Items.Count > 0 Then
                    Dim i As Integer
                    Dim myGetRow As Integer = -1
                    ' The loop runs to the end without stopping, so if several rows are ticked the
                    ' last ticked one wins. If none is ticked, myGetRow stays -1 and the address
                    ' is left unchanged.
                    For i = 0 To myCompPostCodeLV.Items.Count - 1
                        If myCompPostCodeLV.Items(i).Checked = True Then
                            myGetRow = i
                        End If
                    Next
                    If myGetRow > -1 Then
                        txtAdd2.Text = ""
                        txtAdd3.Text = ""
                        txtAdd4.Text = ""
                        txtAdd5.Text = ""
                        txtPostCode.Text = ""
                        ' The sub-item indexes follow the SELECT column order PCD, STR, DLO, TWN,
                        ' CTT: street, locality, town and county fill txtAdd2 to txtAdd5, and the
                        ' post code is written back last.
                        txtAdd2.Text = Trim(myCompPostCodeLV.Items(myGetRow).SubItems(1).Text)
                        txtAdd3.Text = Trim(myCompPostCodeLV.Items(myGetRow).SubItems(2).Text)
                        txtAdd4.Text = Trim(myCompPostCodeLV.Items(myGetRow).SubItems(3).Text)
                        txtAdd5.Text = Trim(myCompPostCodeLV.Items(myGetRow).SubItems(4).Text)
                        txtPostCode.Text = Trim(myCompPostCodeLV.Items(myGetRow).SubItems(0).Text)
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "The Post Code was not Found.", "Post Code Not Found", False, False)
                End If
                myCompPostCodeLV.Dispose()
                mylview.Dispose()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Populating List of Post Codes.", "Error", False, False)
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", "Please Enter more Post Code letters to search on as there will be to many results returned.", "Error", False, False)
        End If
    End Sub

    Private Sub txtPostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPostCode.KeyDown
        ' Pressing Enter in the post code box runs the same search as the button.
        If e.KeyCode = Keys.Return Then
            btnFindPCode.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The exclusion list is only allowed while chkboxProdType is unticked. Otherwise the box
    ''' unticks itself, and that raises this handler again, which hides the list.
    ''' </summary>
    Private Sub chkboxExclude_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxExclude.CheckedChanged
        If chkboxExclude.Checked = True Then
            If chkboxProdType.Checked = False Then
                lviewProdTypes.Visible = True
                PopProdTypesLISTView()
            Else
                chkboxExclude.Checked = False
            End If
        Else
            lviewProdTypes.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each row shows the type code and description, with the SYSID kept as a third column. The
    ''' list is cleared before reloading, so an empty table leaves it blank.
    ''' </summary>
    Private Sub PopProdTypesLISTView()
        Try
            Dim rs As New ADODB.Recordset
            Dim sqlstring As String = ""
            Dim myCode As String = ""
            sqlstring = "SELECT * FROM s3STOCKTYPES"
            rs.Open(sqlstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            'TO POPULATE GRID
            lviewProdTypes.Items.Clear()
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                While Not rs.EOF
                    myCode = rs.Fields("sTYPECODE").Value
                    Dim myLvLine As New ListViewItem(myCode)
                    myLvLine.SubItems.Add(rs.Fields("sTYPEDESC").Value)
                    myLvLine.SubItems.Add(rs.Fields("SYSID").Value)
                    'Add line to grid
                    lviewProdTypes.Items.AddRange(New ListViewItem() {myLvLine})
                    rs.MoveNext()
                End While
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Product Types.", "Error", False, False)
        End Try
    End Sub

    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        'Saves Linked Prod Types
        Dim sqlstring As String
        ' Joins the table, the field list and the value list into one INSERT as given. Callers
        ' must supply values already quoted and in the same order as the fields.
        sqlstring = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myConn As New OleDb.OleDbCommand
        myConn.CommandText = sqlstring
        myConn.Connection = myDad.myOleConnection
        myConn.ExecuteScalar()
    End Sub
#End Region


#End Region


End Class
