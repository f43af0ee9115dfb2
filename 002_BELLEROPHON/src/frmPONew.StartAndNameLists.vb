' Builds a new purchase order on screen. FormStart fills the header labels, loads the supplier,
' customer and employee combo boxes, and reads the user's credit limit. Each loader fills a shared
' array (arrSUPPNAME, arrCUSTNAME, arrEMPNAME) in the same loop as the combo items, so array index
' i always describes combo item i. The SelectedIndexChanged handlers and btnAddItem_Click depend
' on that match when they read the array at SelectedIndex. btnAddItem_Click prices the current
' item, adds it to running order totals held in form-level fields, and appends a ListView row with
' a fixed column order. GetNewPOSeed draws a number from an identity column, and disposal clears
' mymum.bNewPO and the screen entry.
Imports System.Data.OleDb

Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Despite its name, this handler is bound to MyBase.Load, so the skin is applied once when the
    ''' form loads rather than on every activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s3GBCode.Skin(Me)
    End Sub
    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure resetting the flag still lets the screen
    ''' entry be removed; errors in either step are ignored.
    ''' </summary>
    Private Sub frmPONew_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bNewPO = False
        Catch ex As Exception

        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Time is shown in 24-hour HH:mm and the date day-first. The three list loaders run before
    ''' GetBuyersDetails, so the arrays are populated by the time any later step reads them.
    ''' </summary>
    Public Sub FormStart()
        lblOrderedBy.Text = myDad.lbluser.Text

        lblTime.Text = Format(Now, "HH:mm")
        lblDate.Text = Format(Now, "dd/MM/yyyy")

        PopSuppName(cboxSuppName)
        PopCustName(cboxCustName)
        PopEmpName(cboxEmpName)
        UserCreditLimit()

        GetBuyersDetails()

        lblPeriodNo.Text = CStr(myCurrentPeriod)
    End Sub

    Private Function GetNewPOSeed(ByRef myMain As frmBellerophon) As Long

        Dim myOleComm As OleDbCommand
        Dim myOleSecondComm As OleDbCommand
        Dim myOleThirdComm As OleDbCommand

        Dim myTime As String
        Dim myDate As String
        Dim mySeed As Integer
        mySeed = 0

        Try
            myTime = Format(Now, "HH:mm")
            ' The date written to pIDDate is month-first, unlike the day-first format shown on the
            ' form.
            myDate = Format(Now, "MM/dd/yyyy")

            myOleComm = New OleDbCommand("INSERT INTO s3POSEED (pIDDate,pIDTime) VALUES ('" & myDate & "','" & myTime & "')", myMain.myOleConnection)
            myOleSecondComm = New OleDbCommand("SELECT @@IDENTITY from s3POSEED", myMain.myOleConnection)
            ' The identity query was built first but must run after the insert, so @@IDENTITY
            ' reports the key this insert just created.
            myOleComm.ExecuteScalar()
            mySeed = myOleSecondComm.ExecuteScalar

            ' Removes the row just before the new one, so in the normal case the table keeps only
            ' the latest seed; for example, seed 1042 deletes row 1041.
            myOleThirdComm = New OleDbCommand("DELETE FROM s3POSEED where pPOSEED=" & (mySeed - 1).ToString, myMain.myOleConnection)
            myOleThirdComm.ExecuteScalar()

            Return mySeed

        Catch err As Exception
            cMsgBoxOK("Ok", "Error Generating Purchase Order No.", "Error", False, False)
        End Try
    End Function

    Private Sub cboxSuppName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSuppName.DropDown
        PopSuppName(cboxSuppName)
    End Sub
    ''' <summary>
    ''' A keyset cursor is used so that RecordCount returns the real row count; a forward-only ADO
    ''' cursor would report -1 and skip the fill.
    ''' </summary>
    Private Sub PopSuppName(ByVal myCboxName As ComboBox)
        Dim i As Integer
        Dim mySQL As String
        Dim myUserRST As ADODB.Recordset

        Try
            myUserRST = New ADODB.Recordset
            mySQL = "SELECT SYSID, sCODE,sCOMPANYNAME,sCONTACTFORENAME,sCONTACTSURNAME,sADDRESS1,sADDRESS2,"
            mySQL = mySQL & "sADDRESS3,sADDRESS4,sADDRESS5, sPOSTCODE FROM s3SUPPLIERS ORDER BY sCOMPANYNAME"
            myUserRST.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)

            Dim RowCount As Long
            RowCount = myUserRST.RecordCount

            ' The items are cleared before the array is rebuilt, so the combo never mixes old and
            ' new rows.
            myCboxName.Items.Clear()

            If RowCount > 0 Then
                myUserRST.MoveFirst()

                ' ReDim with RowCount gives RowCount+1 slots (0 to RowCount), and the loop fills 0
                ' to RowCount-1. With 3 suppliers, slots 0 to 2 are filled and slot 3 stays empty.
                ReDim arrSUPPNAME(RowCount)
                For i = 0 To RowCount - 1
                    arrSUPPNAME(i).SYSID = myUserRST.Fields("SYSID").Value
                    arrSUPPNAME(i).CODE = myUserRST.Fields("sCODE").Value
                    arrSUPPNAME(i).NAME = myUserRST.Fields("sCOMPANYNAME").Value
                    arrSUPPNAME(i).CONTACTFORENAME = myUserRST.Fields("sCONTACTFORENAME").Value
                    arrSUPPNAME(i).CONTACTSURNAME = myUserRST.Fields("sCONTACTSURNAME").Value
                    arrSUPPNAME(i).ADDRESS1 = myUserRST.Fields("sADDRESS1").Value
                    arrSUPPNAME(i).ADDRESS2 = myUserRST.Fields("sADDRESS2").Value
                    arrSUPPNAME(i).ADDRESS3 = myUserRST.Fields("sADDRESS3").Value
                    arrSUPPNAME(i).ADDRESS4 = myUserRST.Fields("sADDRESS4").Value
                    arrSUPPNAME(i).ADDRESS5 = myUserRST.Fields("sADDRESS5").Value
                    arrSUPPNAME(i).POSTCODE = myUserRST.Fields("sPOSTCODE").Value
                    myCboxName.Items.Add(arrSUPPNAME(i).NAME)
                    myUserRST.MoveNext()
                Next
            End If

            myUserRST.Close()
        Catch err As Exception
            cMsgBoxOK("Ok", "Error Populating Supplier Names.", "Error", False, False)
        Finally
            ' Closes the recordset again only when an exception left it open; after the normal
            ' Close its state is no longer open.
            If myUserRST IsNot Nothing AndAlso myUserRST.State = ADODB.ObjectStateEnum.adStateOpen Then myUserRST.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists only customers whose address row has HEADOFFICE = 'Y' and whose type is not the
    ''' excluded SYSID. Because the WHERE tests joined columns, customers with no matching
    ''' head-office address drop out despite the LEFT JOINs.
    ''' </summary>
    Private Sub PopCustName(ByVal myCboxName As ComboBox)
        Dim i As Integer
        Dim myUserRST As ADODB.Recordset
        Dim myHQSEEKER As Integer
        Const myDortatro As Integer = 773
        ' Stays 0 unless a row matches myDortatro, so the first customer is preselected by
        ' default.
        myHQSEEKER = 0

        Try

            Dim mySQL As String
            myUserRST = New ADODB.Recordset
            mySQL = "SELECT s3CUSTOMER.SYSID, s3CUSTOMER.CUSTOMERNO AS CUSTNO, s3CUSTOMER.NAME AS CUSTNAME, "
            mySQL = mySQL & "s3CUSTOMERADDRESSES.ADDRESS1 AS ADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS ADD2, "
            mySQL = mySQL & "s3CUSTOMERADDRESSES.ADDRESS3 AS ADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS ADD4, "
            mySQL = mySQL & "s3CUSTOMERADDRESSES.ADDRESS5 AS ADD5, s3CUSTOMERADDRESSES.POSTCODE AS PCODE, "
            mySQL = mySQL & "s3CUSTOMERADDRESSES.SYSID AS DELADDID "
            mySQL = mySQL & "FROM s3CUSTOMER LEFT OUTER JOIN "
            mySQL = mySQL & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID LEFT OUTER JOIN "
            mySQL = mySQL & "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID "
            mySQL = mySQL & "WHERE s3CUSTOMERTYPES.SYSID <> 27058905 AND (s3CUSTOMERADDRESSES.HEADOFFICE = 'Y') "
            mySQL = mySQL & "ORDER BY CUSTNAME"

            myUserRST.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)

            Dim RowCount As Long
            RowCount = myUserRST.RecordCount

            myCboxName.Items.Clear()

            If RowCount > 0 Then
                myUserRST.MoveFirst()

                ReDim arrCUSTNAME(RowCount)
                For i = 0 To RowCount - 1
                    arrCUSTNAME(i).SYSID = myUserRST.Fields("SYSID").Value
                    arrCUSTNAME(i).NAME = myUserRST.Fields("CUSTNAME").Value
                    arrCUSTNAME(i).NUMBER = myUserRST.Fields("CUSTNO").Value
                    ' The customer whose CUSTNO equals myDortatro becomes the preselected row. If
                    ' none matches, row 0 is used.
                    If myUserRST.Fields("CUSTNO").Value = myDortatro Then
                        myHQSEEKER = i
                        ' The delivery address ID for the preselected customer is written during
                        ' loading, before any selection is made.
                        lblDELADDID.Text = myUserRST.Fields("DELADDID").Value.ToString

                    End If
                    arrCUSTNAME(i).ADDRESS1 = myUserRST.Fields("ADD1").Value
                    arrCUSTNAME(i).ADDRESS2 = myUserRST.Fields("ADD2").Value
                    arrCUSTNAME(i).ADDRESS3 = myUserRST.Fields("ADD3").Value
                    arrCUSTNAME(i).ADDRESS4 = myUserRST.Fields("ADD4").Value
                    arrCUSTNAME(i).ADDRESS5 = myUserRST.Fields("ADD5").Value
                    arrCUSTNAME(i).POSTCODE = myUserRST.Fields("PCODE").Value
                    arrCUSTNAME(i).DELADDID = myUserRST.Fields("DELADDID").Value
                    myCboxName.Items.Add(arrCUSTNAME(i).NAME)
                    myUserRST.MoveNext()
                Next
            End If

            myUserRST.Close()

            Try
                ' Setting SelectedIndex raises cboxCustName_SelectedIndexChanged, which fills the
                ' customer number and delivery address when myTempIndexCheck is set. The inner Try
                ' absorbs the failure when the list is empty and index 0 does not exist.
                myCboxName.SelectedIndex = myHQSEEKER
            Catch ex As Exception

            End Try

        Catch err As Exception
            cMsgBoxOK("Ok", "Error Populating Customer Names.", "Error", False, False)
        Finally
            If myUserRST IsNot Nothing AndAlso myUserRST.State = ADODB.ObjectStateEnum.adStateOpen Then myUserRST.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each entry is shown as "FORENAME SURNAME", ordered by forename. btnAddItem_Click later takes
    ''' the staff SYSID from arrEMPNAME at the same index.
    ''' </summary>
    Private Sub PopEmpName(ByVal myCboxName As ComboBox)
        Dim i As Integer
        Dim myUserRST As ADODB.Recordset

        Try
            myUserRST = New ADODB.Recordset
            Dim mySQL As String
            mySQL = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,s3STAFFDEPARTMENTS.DEPARTMENT AS DEPT FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID ORDER BY FORENAME"

            myUserRST.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)

            Dim RowCount As Long
            RowCount = myUserRST.RecordCount

            myCboxName.Items.Clear()

            If RowCount > 0 Then
                myUserRST.MoveFirst()

                ReDim arrEMPNAME(RowCount)
                For i = 0 To RowCount - 1
                    arrEMPNAME(i).SYSID = myUserRST.Fields("SYSID").Value
                    arrEMPNAME(i).FORENAME = myUserRST.Fields("FORENAME").Value
                    arrEMPNAME(i).SURNAME = myUserRST.Fields("SURNAME").Value
                    arrEMPNAME(i).DEPT = myUserRST.Fields("DEPT").Value
                    myCboxName.Items.Add(arrEMPNAME(i).FORENAME & " " & arrEMPNAME(i).SURNAME)
                    myUserRST.MoveNext()
                Next
            End If

            myUserRST.Close()

        Catch err As Exception
            cMsgBoxOK("Ok", "Error Populating Employee Names.", "Error", False, False)
        Finally
            If myUserRST IsNot Nothing AndAlso myUserRST.State = ADODB.ObjectStateEnum.adStateOpen Then myUserRST.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Str() gives a positive number a leading space, so user 12 is compared as " 12" against
    ''' s3STAFF.USERid. Only the first matching row is used. With no rows the limit is 0. On an
    ''' exception only the message is shown and myUserCreditLimit keeps its old value.
    ''' </summary>
    Private Sub UserCreditLimit()
        Try
            Dim myUserRST As New ADODB.Recordset
            Dim RowCount As Long


            Dim mySQL As String

            mySQL = "SELECT s3PURCHASINGPOWER.CREDITLIMIT FROM s3PURCHASINGPOWER LEFT OUTER JOIN "
            mySQL = mySQL & "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
            mySQL = mySQL & "WHERE s3STAFF.USERid ='" & Str(myDad.UserId) & "'"
            myUserRST.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)

            RowCount = myUserRST.RecordCount
            If RowCount > 0 Then
                myUserRST.MoveFirst()
                myUserCreditLimit = myUserRST.Fields("CREDITLIMIT").Value
                ' The format groups thousands and keeps two decimals, so 12500 shows as
                ' "12,500.00".
                lblCreditLimit.Text = Format(myUserCreditLimit, "######,##0.00")
            Else
                myUserCreditLimit = 0
                lblCreditLimit.Text = "0.00"
            End If

            myUserRST.Close()
        Catch err As Exception
            cMsgBoxOK("Ok", "Error Retrieving Credit Limit.", "Error", False, False)
        End Try


    End Sub

    Private Sub cboxSuppName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSuppName.SelectedIndexChanged
        ' When myTempIndexCheck is false, the labels and address are left untouched and the array
        ' is not read.
        If myTempIndexCheck Then
            lblSuppCode.Text = arrSUPPNAME(cboxSuppName.SelectedIndex).CODE
            lblSUPID.Text = arrSUPPNAME(cboxSuppName.SelectedIndex).SYSID
            txtSupAddress.Text = ""
            ' Non-empty address lines are joined with CRLF after each one, and the postcode is
            ' added last with no trailing break. Empty parts are skipped, so no blank lines
            ' appear.
            If arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS1 <> "" Then txtSupAddress.Text = txtSupAddress.Text & arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS1 & vbCrLf
            If arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS2 <> "" Then txtSupAddress.Text = txtSupAddress.Text & arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS2 & vbCrLf
            If arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS3 <> "" Then txtSupAddress.Text = txtSupAddress.Text & arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS3 & vbCrLf
            If arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS4 <> "" Then txtSupAddress.Text = txtSupAddress.Text & arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS4 & vbCrLf
            If arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS5 <> "" Then txtSupAddress.Text = txtSupAddress.Text & arrSUPPNAME(cboxSuppName.SelectedIndex).ADDRESS5 & vbCrLf
            If arrSUPPNAME(cboxSuppName.SelectedIndex).POSTCODE <> "" Then txtSupAddress.Text = txtSupAddress.Text & arrSUPPNAME(cboxSuppName.SelectedIndex).POSTCODE

            ' The contact's forename and surname are joined with a single space, so the label is
            ' just " " when both are empty.
            lblContact.Text = arrSUPPNAME(cboxSuppName.SelectedIndex).CONTACTFORENAME & " " & arrSUPPNAME(cboxSuppName.SelectedIndex).CONTACTSURNAME

        End If
    End Sub

    ''' <summary>
    ''' The list reloads every time it is opened, so arrCUSTNAME and the items are rebuilt together
    ''' and the preselection runs again.
    ''' </summary>
    Private Sub cboxCustName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustName.DropDown
        PopCustName(cboxCustName)
    End Sub
    Private Sub cboxCustName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustName.SelectedIndexChanged
        If myTempIndexCheck Then
            ' Both labels are taken from the array row that matches the selected combo index.
            lblCustNo.Text = arrCUSTNAME(cboxCustName.SelectedIndex).NUMBER.ToString

            lblDELADDID.Text = arrCUSTNAME(cboxCustName.SelectedIndex).DELADDID.ToString
            txtDelAddress.Text = ""
            If arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS1 <> "" Then txtDelAddress.Text = txtDelAddress.Text & arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS1 & vbCrLf
            If arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS2 <> "" Then txtDelAddress.Text = txtDelAddress.Text & arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS2 & vbCrLf
            If arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS3 <> "" Then txtDelAddress.Text = txtDelAddress.Text & arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS3 & vbCrLf
            If arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS4 <> "" Then txtDelAddress.Text = txtDelAddress.Text & arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS4 & vbCrLf
            If arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS5 <> "" Then txtDelAddress.Text = txtDelAddress.Text & arrCUSTNAME(cboxCustName.SelectedIndex).ADDRESS5 & vbCrLf
            If arrCUSTNAME(cboxCustName.SelectedIndex).POSTCODE <> "" Then txtDelAddress.Text = txtDelAddress.Text & arrCUSTNAME(cboxCustName.SelectedIndex).POSTCODE

        End If
    End Sub

    ''' <summary>
    ''' If the item code has not been validated, a code search is triggered first.
    ''' CheckItemForErrors then runs, and the line is added only when it reports no error and the
    ''' code is valid.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        Dim EvenError As Boolean = False
        Dim MyColour As Color = Color.Red


        If Not myValidItemCode Then
            btnCodeSearch.PerformClick()
        End If

        EvenError = CheckItemForErrors()

        If Not EvenError And myValidItemCode Then

            ' The entered quantity is divided by the pack size, giving a count of packs; for
            ' example, 30 units with a pack size of 10 gives 3.
            txtQty.Text = txtQty.Text / txtPackSize.Text

            If Not chkboxOveridePOQty.Checked Then
                ' The pack count is passed through RoundUp unless the override box is ticked, in
                ' which case a fractional pack count is kept.
                txtQty.Text = RoundUp(txtQty.Text)
            End If

            If txtVatable.Text = "Y" Then
                ' myVAT is applied as a percentage of the line value. For example, 3 packs at 2.00
                ' with a pack size of 10 and myVAT 20 gives an ex-VAT value of 60.00 and VAT of
                ' 12.00.
                myItemVAT = txtQty.Text * txtItemValue.Text * txtPackSize.Text / 100 * myVAT
            Else
                myItemVAT = 0
            End If
            myItemEXVAT = txtQty.Text * txtItemValue.Text * txtPackSize.Text
            myPOExVATTotal = myPOExVATTotal + myItemEXVAT
            ' Format returns a string, which is converted back to a number when added. The VAT
            ' added to the line total and the order VAT total is therefore rounded to two
            ' decimals, while the ex-VAT amount is added unrounded; the example line totals 72.00.
            myItemTotal = (txtQty.Text * txtItemValue.Text * txtPackSize.Text) + Format(myItemVAT, "######,##0.00")
            myPOVATTotal = myPOVATTotal + Format(myItemVAT, "######,##0.00")
            myPOTotal = myPOTotal + myItemTotal

            lblTotalExVAT.Text = Format(myPOExVATTotal, "######,##0.00")
            txtVAT.Text = Format(myPOVATTotal, "######,##0.00")
            lblTotal.Text = Format(myPOTotal, "######,##0.00")

            Dim myNewItem As ListViewItem
            ' The first column holds "N", drawn in red. The subitems follow a fixed order, so any
            ' code that reads them by position depends on this sequence.
            myNewItem = New ListViewItem("N")
            myNewItem.ForeColor = MyColour
            myNewItem.SubItems.Add(txtCode.Text)  'ItemCode
            myNewItem.SubItems.Add(txtQty.Text)
            myNewItem.SubItems.Add(txtDesc.Text)
            myNewItem.SubItems.Add(txtNeworRep.Text)
            myNewItem.SubItems.Add(txtIntorExt.Text)
            myNewItem.SubItems.Add(Format(myItemEXVAT, "######,##0.00"))
            myNewItem.SubItems.Add(txtVatable.Text)
            myNewItem.SubItems.Add(Format(myItemVAT, "######,##0.00"))
            myNewItem.SubItems.Add(Format(myItemTotal, "######,##0.00"))
            myNewItem.SubItems.Add(txtOurCode.Text)
            myNewItem.SubItems.Add(cboxEmpName.Text)
            myNewItem.SubItems.Add(lblDept.Text)
            myNewItem.SubItems.Add(txtRef.Text)
            myNewItem.SubItems.Add(txtCustName.Text)
            myNewItem.SubItems.Add(txtCustRef.Text)
            myNewItem.SubItems.Add(txtJobNo.Text)
            ' An external line may have no employee selected (SelectedIndex -1); it then stores 0,
            ' which matches no staff member.
            If cboxEmpName.SelectedIndex >= 0 Then
                myNewItem.SubItems.Add(arrEMPNAME(cboxEmpName.SelectedIndex).SYSID)
            Else
                myNewItem.SubItems.Add("0")
            End If
            ' The user ID and current time and date are each added twice, filling two separate
            ' sets of columns with the same values.
            myNewItem.SubItems.Add(Str(myDad.UserId))

            myNewItem.SubItems.Add(Format(Now, "HH:mm"))
            myNewItem.SubItems.Add(Format(Now, "dd/MM/yyyy"))
            myNewItem.SubItems.Add(Str(myDad.UserId))

            myNewItem.SubItems.Add(Format(Now, "HH:mm"))
            myNewItem.SubItems.Add(Format(Now, "dd/MM/yyyy"))

            myNewItem.SubItems.Add(txtCostCentre.Text)
            myNewItem.SubItems.Add(lblCostCentreID.Text)
            myNewItem.SubItems.Add("REQ")
            myNewItem.SubItems.Add("0")

            myNewItem.SubItems.Add(lblItemID.Text)
            myNewItem.SubItems.Add("False")
            myNewItem.SubItems.Add(txtAccCode.Text)
            myNewItem.SubItems.Add(lblAccCodeID.Text)
            myNewItem.SubItems.Add(txtPackSize.Text)
            lviewItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {myNewItem})

            btnClearAll.Enabled = True
            btnDelItem.Enabled = True
            ' Save is enabled only in NEW mode, and Update stays disabled after an add.
            If myCurrentMode = "NEW" Then
                btnSavePO.Enabled = True
            End If
            btnUpdateItem.Enabled = False

            ' ResetItem clears the entry fields, and the internal panel is shown again so that the
            ' next item starts from the internal layout.
            ResetItem()
            pInternal.Visible = True
            pExternal.Visible = False
            txtCode.Focus()
        End If

    End Sub

End Class
