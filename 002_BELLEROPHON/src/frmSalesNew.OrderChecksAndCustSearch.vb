' Validates a sales order's header fields and item list, searches customers for the order, and
' supplies small helpers that build SQL text and run it against the parent form's connections.
' CheckOrderForErrors tests the fields in a fixed sequence and keeps only the first failure,
' calling CheckOrderForCust to check an additional order's link order against the same customer.
' Reads go through the ADODB connection myDad.myConnection, while inserts, updates and deletes go
' through the OleDb connection myDad.myOleConnection. A customer search fills lviewCustDetails,
' and the selection in that list decides whether btnUseCustDetails is enabled.
Imports System.Data.OleDb
Imports ADODB
Imports DevExpress.XtraReports.UI

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' lblDELID holds the chosen delivery address id as text, and "0" means none is chosen;
    ''' lblCusts receives the search record count; cboxShowDefDels limits searches to default
    ''' delivery addresses.
    ''' </summary>
    Friend WithEvents lblDELID As System.Windows.Forms.Label
    Friend WithEvents lblCusts As System.Windows.Forms.Label
    Friend WithEvents cboxShowDefDels As System.Windows.Forms.CheckBox
#End Region

#Region " Declarations "

    ''' <summary>
    ''' Ids of the chosen sales person and the seven order levels. In new mode, a value of 0 means
    ''' nothing has been picked for that field.
    ''' </summary>
    Private iSalesPersonID As Long
    Private iLevel1ID As Long
    Private iLevel2ID As Long
    Private iLevel3ID As Long
    Private iLevel4ID As Long
    Private iLevel5ID As Long
    Private iLevel6ID As Long
    Private iLevel7ID As Long

#End Region

#Region " Utility Subs & Functions "

    ''' <summary>
    ''' Returns the first failing rule only: each block runs only while bERROR is still False, so
    ''' later checks are skipped once one fails and ERRORDESC names that one field.
    ''' </summary>
    Private Function CheckOrderForErrors() As ORDERERROR
        Dim iCtr As Long = 0
        Dim myError As ORDERERROR
        Dim itemFound As Boolean

        myError = New ORDERERROR
        myError.bERROR = False
        myError.ERRORDESC = ""

        'CUST
        If Not myError.bERROR Then
            ' The customer and delivery ids are held as label text, so the literal "0" is the
            ' not-selected marker.
            If lblCUSTID.Text = "0" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Customer"
            End If
        End If

        'DELADDRESS
        If Not myError.bERROR Then
            If lblDELID.Text = "0" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Delivery Address"
            End If
        End If

        'SalesPerson
        If Not myError.bERROR Then
            If Trim(txtSalesPerson.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Sales Person"
            End If
            ' In new mode the blank check also looks at the stored id, but a blank box has already
            ' failed above, so both paths give the same message.
            If myNewMode Then
                If Trim(txtSalesPerson.Text) = "" Then
                    If iSalesPersonID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Sales Person"
                    End If
                End If
            End If
        End If

        'ORDER Customer Ref
        If Not myError.bERROR Then
            If Trim(txtCustRef.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Customer Ref"
            End If
        End If

        'Level 1
        If Not myError.bERROR Then
            If Trim(txtLevel1.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Order Category(1)"
            End If
            If myNewMode Then
                If Trim(txtLevel1.Text) = "" Then
                    If iLevel1ID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Order Category(1)"
                    End If
                End If
            End If
        End If

        'Level 2
        If Not myError.bERROR Then
            If Trim(txtLevel2.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Order Type(2)"
            End If
            If myNewMode Then
                If Trim(txtLevel2.Text) = "" Then
                    If iLevel2ID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Order Type(2)"
                    End If
                End If
            End If
        End If

        'Level 3
        If Not myError.bERROR Then
            If Trim(txtLevel3.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Schedule Type (3)"
            End If
            If myNewMode Then
                If Trim(txtLevel3.Text) = "" Then
                    If iLevel3ID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Schedule Type (3)"
                    End If
                End If
            End If
        End If

        'Level 4
        If Not myError.bERROR Then
            If Trim(txtLevel4.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Charge Type(4)"
            End If
            If myNewMode Then
                If Trim(txtLevel4.Text) = "" Then
                    If iLevel4ID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Charge Type(4)"
                    End If
                End If
            End If
        End If

        'Level 4 reason
        If Not myError.bERROR Then
            ' A trimmed Charge Type of "FOC" needs a reason in txtFOC1.
            If Trim(txtLevel4.Text) = "FOC" Then
                If Trim(txtFOC1.Text) = "" Then
                    myError.bERROR = True
                    myError.ERRORDESC = "Valid Charge Type(4) Free of Charge Reason"
                End If
            End If
        End If

        'Level 5
        If Not myError.bERROR Then
            If Trim(txtLevel5.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Cross Charge Type(5)"
            End If
            If myNewMode Then
                If Trim(txtLevel5.Text) = "" Then
                    If iLevel5ID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Cross Charge Type(5)"
                    End If
                End If
            End If
        End If

        'Level 5 reason
        If Not myError.bERROR Then
            ' This test is an exact, untrimmed match on "FREE", unlike the trimmed "FOC" test
            ' above, so padded text skips the reason check.
            If txtLevel5.Text = "FREE" Then
                If Trim(txtFOC2.Text) = "" Then
                    myError.bERROR = True
                    myError.ERRORDESC = "Valid Cross Charge Type(5) Free of Charge Reason"
                End If
            End If
        End If

        'Level 6
        If Not myError.bERROR Then
            If Trim(txtLevel6.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid New/Additional Code(6)"
            End If
            If myNewMode Then
                If Trim(txtLevel6.Text) = "" Then
                    If iLevel6ID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid New/Additional Code(6)"
                    End If
                End If
            End If
        End If

        'Level 6 link order
        If Not myError.bERROR Then
            ' An ADDITIONAL order needs a link order that is filled in, differs from iOrdNo and
            ' passes CheckOrderForCust; the checks run in that order and stop at the first
            ' failure.
            If txtLevel6.Text = "ADDITIONAL" Then
                If Trim(txtLinkOrder.Text) = "" Then
                    myError.bERROR = True
                    myError.ERRORDESC = "Valid New/Additional Code(6) Link Order Number"
                ElseIf txtLinkOrder.Text = iOrdNo Then
                    myError.bERROR = True
                    myError.ERRORDESC = "Link Order Number not the Same as the Order No"
                Else
                    ' CheckOrderForCust returns True when no matching order exists, so True here
                    ' means the link order is rejected.
                    itemFound = CheckOrderForCust()
                    If itemFound Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Link Order Number for the Customer"
                    End If
                End If
            End If
        End If

        'Level 7
        If Not myError.bERROR Then
            If Trim(txtLevel7.Text) = "" Then
                myError.bERROR = True
                myError.ERRORDESC = "Valid Full/Sundry Code(7)"
            End If
            If myNewMode Then
                If Trim(txtLevel7.Text) = "" Then
                    If iLevel7ID = 0 Then
                        myError.bERROR = True
                        myError.ERRORDESC = "Valid Full/Sundry Code(7)"
                    End If
                End If
            End If
        End If

        'Delivery Notes
        If Not myError.bERROR Then
            ' When the delivery address is used as the collection address, lblDELADDID must hold a
            ' non-zero id.
            If rbUseDel.Checked Then
                If lblDELADDID.Text = "0" Then
                    myError.bERROR = True
                    myError.ERRORDESC = "Delivery Address if you're going to use it as the Collection Address"
                End If
            End If
        End If

        'Items error checking
        If Not myError.bERROR Then
            ' The loop reuses this variable, so the new item is replaced by each list item in
            ' turn. Any item drawn in red counts as an item error, and the loop stops at the first
            ' one.
            Dim iItem As New System.Windows.Forms.ListViewItem
            For Each iItem In lviewItems.Items
                If iItem.ForeColor = Color.Red Then
                    myError.bERROR = True
                    myError.ERRORDESC = "Item Error"
                    Exit For
                End If
            Next
        End If

        Return myError
    End Function

    ''' <summary>
    ''' Looks up the link order for the current customer and returns True when nothing is found,
    ''' which is the opposite of its name; CheckOrderForErrors treats True as an error.
    ''' </summary>
    Private Function CheckOrderForCust() As Boolean
        Dim mySQL As String = ""
        Dim rsLinkOrder As New ADODB.Recordset
        Dim itemFound As Boolean = False

        ' Matches the order number in txtLinkOrder against orders of the customer in lblCUSTID
        ' dated from six months before Now onward. The date is written as MM/dd/yyyy, and single
        ' quotes in the order number are doubled so they stay inside the string literal.
        mySQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3ORDERS.ORDDATE, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.NAME " & _
            "FROM s3SALESOUTLETS RIGHT OUTER JOIN s3CUSTOMER ON s3SALESOUTLETS.SYSID = s3CUSTOMER.RETAILOUTLET RIGHT OUTER JOIN " & _
            "s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID " & _
            "WHERE s3CUSTOMER.SYSID=" & lblCUSTID.Text & " AND s3ORDERS.ORDDATE>='" & Format(Now.AddMonths(-6), "MM/dd/yyyy") & "' AND " & _
            "s3ORDERS.SYSID = '" & Replace(txtLinkOrder.Text, "'", "''") & "' ORDER BY ORDERNO DESC"

        ' A keyset cursor is opened so that RecordCount returns a real row count for the test
        ' below.
        rsLinkOrder.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If rsLinkOrder.RecordCount < 1 Then
            'RETURN True IF the Link Order does not conform with the rules, so the user gets a warning message.
            itemFound = True
        End If
        rsLinkOrder.Close()

        Return itemFound
    End Function

    'Utility Subs & Functions 
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim myCmd As OleDbCommand
        Dim mySQL As String
        ' myFields and myValues are pasted in as they are, so values must already be SQL literals;
        ' for example, ("T", "A,B", "1,'x'") gives INSERT INTO T (A,B) VALUES (1,'x').
        mySQL = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myDad2 As frmBellerophon

        myCmd = New OleDbCommand
        myDad2 = myDad
        myCmd.CommandText = mySQL
        myCmd.Connection = myDad2.myOleConnection
        ' ExecuteScalar only runs the statement here, and its return value is discarded.
        myCmd.ExecuteScalar()
    End Sub

    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim myCmd As OleDbCommand
        Dim mySQL As String
        ' Sets one column; for example, ("T", "QTY", "5", "SYSID=3") gives UPDATE T SET QTY=5
        ' WHERE SYSID=3. mySetVal must carry its own quotes when it is text.
        mySQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere

        myCmd = New OleDbCommand
        Dim myDad2 As frmBellerophon
        myDad2 = myDad

        myCmd.CommandText = mySQL
        myCmd.Connection = myDad2.myOleConnection
        myCmd.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Returns the named field from the first matching row as text, or "" when no row matches.
    ''' myField must be a plain column name because it is also used to read the field back.
    ''' </summary>
    Private Function GetText(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String
        Dim myReturn As String
        myReturn = ""

        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere

        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRs.RecordCount > 0 Then
            myReturn = (FixNull(myRs.Fields(myField).Value.ToString))
        End If
        myRs.Close()

        Return myReturn
    End Function

    ''' <summary>
    ''' Like GetText, but it starts from "0" and converts with CDbl, so no match gives 0. Text that
    ''' is not numeric makes CDbl raise an InvalidCastException.
    ''' </summary>
    Private Function GetDbl(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        Dim myReturn As String
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String
        myReturn = "0"

        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere

        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRs.RecordCount > 0 Then
            myReturn = (FixNull(myRs.Fields(myField).Value.ToString))
        End If
        myRs.Close()

        Return CDbl(myReturn)
    End Function

    ''' <summary>
    ''' Returns the recordset still open, so the caller must read it and close it. The SQL is built
    ''' the same way as in GetText, without TOP 1.
    ''' </summary>
    Private Function GetData(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As ADODB.Recordset
        Dim myCmd As OleDbCommand
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String

        myCmd = New OleDbCommand

        Dim myDad2 As frmBellerophon
        myDad2 = myDad

        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere

        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Return myRs
    End Function

    ''' <summary>
    ''' Runs arbitrary SQL through an ADODB Command; Execute returns a recordset, which is converted
    ''' to the Recordset return type on return. Exceptions are rethrown unchanged.
    ''' </summary>
    Private Function GetData2(ByVal mySQL As String) As ADODB.Recordset
        Dim myCmd2 As ADODB.Command = New ADODB.Command
        Dim myReturn As Object
        Try
            myCmd2.ActiveConnection = myDad.myConnection
            myCmd2.CommandText = mySQL
            myReturn = myCmd2.Execute
        Catch myE As Exception
            Throw
        End Try

        Return myReturn
    End Function

    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim myCmd As OleDbCommand
        Dim mySQL As String
        ' The whole WHERE text comes from the caller, so its condition decides how many rows are
        ' deleted.
        mySQL = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myDad2 As frmBellerophon

        myCmd = New OleDbCommand
        myDad2 = myDad
        myCmd.CommandText = mySQL
        myCmd.Connection = myDad2.myOleConnection
        myCmd.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Reads only the first row, turns a null value into a number through FixNullDbl, and returns
    ''' the number as a string, so no match gives "0".
    ''' </summary>
    Private Function GetDoubleValue(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String) As String
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String
        Dim myReturn As Double = 0
        mySQL = ""

        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere

        myRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRs.RecordCount > 0 Then
            myReturn = (FixNullDbl(myRs.Fields(myField).Value))
        End If
        myRs.Close()
        Return CStr(myReturn)
    End Function

#End Region

#Region " Control Events "
    Private Sub btnClearDelDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDelDate.Click
        txtDelDate.Text = ""
    End Sub

    Private Sub btnClearAppDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAppDate.Click
        txtReqAppDate.Text = ""
    End Sub

    Private Sub txtCustName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyUp
    End Sub

    ''' <summary>
    ''' The button only triggers the shared search routine.
    ''' </summary>
    Private Sub btnCustRefSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustRefSearch.Click
        DoCustSearch()
    End Sub

    Private Sub DoCustSearch()
        ' A blank search box does nothing. The button is disabled while the search runs so it
        ' cannot be clicked again mid-search.
        If Trim(txtCustRefNo.Text) <> "" Then
            btnCustRefSearch.Enabled = False
            pCustDetails.Visible = True
            ' "INVOICE" selects customer addresses flagged as invoice addresses, and lblCusts
            ' receives the count.
            CustSearch(txtCustRefNo, lviewCustDetails, "INVOICE", lblCusts)
            btnCustRefSearch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' mySearchString names a column of s3CUSTOMERADDRESSES that must equal 'Y'. "DELIVERY" also
    ''' adds a DEFDEL column used to highlight default delivery addresses.
    ''' </summary>
    Private Sub CustSearch(ByVal myTextBox As TextBox, ByVal myListView As ListView, ByVal mySearchString As String, ByVal mylabel As Label)
        Dim i As Integer
        Dim myDESC As String
        Dim myACCNO As String
        Dim mySearch As String
        Dim myCOLOR As Color
        Dim rsCustSearch As ADODB.Recordset
        Dim cmdCustSearch As ADODB.Command
        Dim mySQL As String
        Dim mySYSID As Long

        Try
            Cursor.Current = Cursors.WaitCursor
            rsCustSearch = New ADODB.Recordset
            myCOLOR = New Color

            mySearch = myTextBox.Text
            myDESC = ""
            myACCNO = ""

            ' myDESC and myACCNO are reused here as optional SQL fragments: an extra selected
            ' column and an extra filter, not a description and an account number.
            If mySearchString = "DELIVERY" Then
                myDESC = " ,ISNULL(s3CUSTOMERADDRESSES.DEFDELIVERY,'False') AS DEFDEL "
            End If

            If cboxShowDefDels.Checked Then
                myACCNO = " AND s3CUSTOMERADDRESSES.DEFDELIVERY='True' "
            End If

            ' Val takes the leading number of the search text for an exact CUSTOMERID match; for
            ' example, "123abc" gives 123 and "smith" gives 0. The five ? markers are bound in
            ' order below.
            mySQL = "SELECT s3CUSTOMER.CUSTOMERNO AS CUSTNO, s3CUSTOMER.ACCOUNTNO AS ACCNO, s3CUSTOMER.NAME AS CUSTNAME, " & _
                "s3CUSTOMERTYPES.DESCRIPTION AS CUSTDESC, s3CUSTOMER.SYSID AS CUSTSYSID, s3CUSTOMERADDRESSES.*, " & _
                "s3CUSTOMERSTATUS.STATUS, s3CUSTOMERSTATUS.SYSID AS STATUSID " & myDESC & _
                "FROM s3CUSTOMER LEFT OUTER JOIN " & _
                "s3CUSTOMERSTATUS ON s3CUSTOMER.STATUS = s3CUSTOMERSTATUS.SYSID LEFT OUTER JOIN " & _
                "s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID LEFT OUTER JOIN " & _
                "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID " & _
                "WHERE (s3CUSTOMERADDRESSES." & mySearchString & " = 'Y') AND (s3CUSTOMERADDRESSES.CUSTOMERID = " & Val(mySearch).ToString & " OR " & _
                "s3CUSTOMER.CUSTOMERNO LIKE ? OR " & _
                "s3CUSTOMER.ACCOUNTNO LIKE ? OR " & _
                "s3CUSTOMER.NAME LIKE ? OR " & _
                "s3CUSTOMER.SYSID LIKE ? OR " & _
                "s3CUSTOMERADDRESSES.POSTCODE LIKE ?) " & myACCNO & " ORDER BY s3CUSTOMER.NAME"

            cmdCustSearch = New ADODB.Command
            cmdCustSearch.ActiveConnection = myDad.myConnection
            cmdCustSearch.CommandText = mySQL
            ' The parameters are matched by position: CUSTOMERNO, ACCOUNTNO and NAME use contains
            ' matching, SYSID uses starts-with matching, and POSTCODE uses contains matching. For
            ' example, "AB1" is bound as "%AB1%" four times and as "AB1%" for SYSID.
            AddSearchParameter(cmdCustSearch, "%" & mySearch & "%")
            AddSearchParameter(cmdCustSearch, "%" & mySearch & "%")
            AddSearchParameter(cmdCustSearch, "%" & mySearch & "%")
            AddSearchParameter(cmdCustSearch, mySearch & "%")
            AddSearchParameter(cmdCustSearch, "%" & mySearch & "%")

            rsCustSearch.Open(cmdCustSearch, , ADODB.CursorTypeEnum.adOpenKeyset)

            myListView.Items.Clear()

            ' RecordCount comes from the keyset cursor, and MoveNext at the end of each pass steps
            ' through the rows in step with i.
            For i = 1 To rsCustSearch.RecordCount
                mySYSID = CLng(rsCustSearch.Fields("CUSTSYSID").Value)
                'Members found.'
                Dim sFound As New ListViewItem(CStr(mySYSID))

                ' Only customers whose status id equals cnstCustStatusOK are listed, in green.
                ' Other rows are read but skipped, though the label still counts them.
                If FixNullInt(rsCustSearch.Fields("STATUSID").Value) = cnstCustStatusOK Then
                    myCOLOR = Color.Green
                    sFound.ForeColor = myCOLOR

                    If mySearchString = "DELIVERY" Then
                        ' Default delivery addresses get a yellow background, and only in DELIVERY
                        ' searches, where the DEFDEL column exists.
                        If rsCustSearch.Fields("DEFDEL").Value = True Then
                            sFound.BackColor = Color.Yellow
                        End If
                    End If

                    sFound.SubItems.Add(FixNull(rsCustSearch.Fields("CUSTNO").Value))
                    sFound.SubItems.Add(FixNull(rsCustSearch.Fields("ACCNO").Value))
                    sFound.SubItems.Add(FixNull(rsCustSearch.Fields("CUSTNAME").Value))
                    sFound.SubItems.Add(FixNull(rsCustSearch.Fields("ADDRESS1").Value))
                    ' SYSID is unaliased here, and the customer and status SYSIDs are aliased in
                    ' the query, so this is the address row's id, matching the existing delivery
                    ' id note.
                    sFound.SubItems.Add(rsCustSearch.Fields("SYSID").Value) 'cnstDELID

                    myListView.Items.AddRange(New ListViewItem() {sFound})

                End If
                rsCustSearch.MoveNext()
            Next

            ' Shows the number of rows the query returned, not the number of items added to the
            ' list.
            mylabel.Text = "Records Found (" & rsCustSearch.RecordCount.ToString & ")"
            rsCustSearch.Close()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' Any failure, including a query error, ends in this one message box and leaves the
            ' list in whatever state it had reached.
            cMsgBoxOK("Ok", "Error retrieving Customer Details.", "Error", False, False)
        End Try
    End Sub

    Private Sub AddSearchParameter(ByVal myCmd As ADODB.Command, ByVal myValue As String)
        ' Appends an unnamed input parameter of type wide varchar, whose size is the value's
        ' length but never less than 1.
        myCmd.Parameters.Append(myCmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(myValue.Length, 1), myValue))
    End Sub

    Private Sub btnCancelCustDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelCustDetails.Click
        'Cancel the selection of the Customer
        pCustDetails.Visible = False
        ' Hiding the panel also disables the use button, so a stale selection cannot be applied
        ' later.
        btnUseCustDetails.Enabled = False
    End Sub

    Private Sub lviewCustDetails_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewCustDetails.SelectedIndexChanged
        ' The use button is enabled only while at least one customer row is selected.
        If lviewCustDetails.SelectedItems.Count > 0 Then
            btnUseCustDetails.Enabled = True
        Else
            btnUseCustDetails.Enabled = False
        End If
    End Sub

#End Region

End Class
