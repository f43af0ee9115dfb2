' Drives the Discounts tab of the customer form: it validates the discount entry fields, clears
' them, loads a chosen discount and its excluded product types into the controls, lists those
' exclusions, deletes a discount, and decides whether the tab may be used at all. Selecting a row
' in lviewDiscounts resets the fields and fills lviewExclusions, and a double-click then copies
' that row into the edit controls and enables the update button. Subitem 17 of the selected row is
' the discount key that every exclusion query and delete here filters on, so the list's column
' order must match the subitem indexes used below.
Imports Microsoft.VisualBasic

Imports ADODB

Partial Public Class frmCRMCustomers
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

#Region " Module Declarations "

#End Region

#Region " Check For Errors "

    ''' <summary>
    ''' Returns True when a problem was found and False when the entries pass. Each check runs only
    ''' while no earlier one has failed, so the user sees at most one message, the first failure in
    ''' this order: no option ticked, blank or zero amount, a ticked product, order or range box
    ''' with an empty combo, then the exclude rules. Ticking only the time limit box does not
    ''' satisfy the first check.
    ''' </summary>
    Private Function CheckForDiscErrors() As Boolean
        ' Performs data integrity checks

        Dim NewErrorState As Boolean = False

        ' Checks to see if Discount Option has been ticked
        If NewErrorState = False Then
            If chkboxProdType.Checked = False And chkboxOrderType.Checked = False _
            And chkboxRange.Checked = False And chkboxExclude.Checked = False Then
                Call cMsgBoxOK("Ok", "You must Tick a Discount Option to Assign the Discount to.", "Error", False, False)
                NewErrorState = True
            End If
        End If

        ' AndAlso keeps CDbl from running on non-numeric text, so an amount such as "0.00" is
        ' rejected here while non-numeric text does not reach CDbl.
        If NewErrorState = False Then
            ' Any numeric text whose value is zero counts as zero here.
            If txtDisc.Text = "" Or (IsNumeric(txtDisc.Text) AndAlso CDbl(txtDisc.Text) = 0) Then
                Call cMsgBoxOK("Ok", "You Cannot Add this Discount as it is blank or Zero valued.", "Error", False, False)
                NewErrorState = True
            End If
        End If

        ' Checks to see if the combobox contains anything if checkbox is ticked
        If NewErrorState = False Then
            If chkboxProdType.Checked = True Then
                If cboxProdType.Text = "" Then
                    Call cMsgBoxOK("Ok", "If you have ticked the Product Type Discount box then you must choose a Product Type from the drop down box.", "Error", False, False)
                    NewErrorState = True
                End If
            End If
        End If

        If NewErrorState = False Then
            If chkboxOrderType.Checked = True Then
                If cboxOrdType.Text = "" Then
                    Call cMsgBoxOK("Ok", "If you have ticked the Order Type Discount box then you must choose a Order Type from the drop down box.", "Error", False, False)
                    NewErrorState = True
                End If
            End If
        End If

        If NewErrorState = False Then
            If chkboxRange.Checked = True Then
                If cboxRange.Text = "" Then
                    Call cMsgBoxOK("Ok", "If you have ticked the Range Discount box then you must choose a Range from the drop down box.", "Error", False, False)
                    NewErrorState = True
                End If
            End If
        End If

        ' Checks to see if Exclude Product Type checkbox is ticked then make sure it 
        ' is only ticked if either time limit, order type or range discount is also ticked and
        ' that at least one item has been ticked in the product types listview
        If NewErrorState = False Then
            If chkboxExclude.Checked = True Then
                ' Time limit counts here although it did not count in the first check, so time
                ' limit plus exclude passes both checks, while product type plus exclude fails
                ' here.
                If chkboxRange.Checked = False And chkboxOrderType.Checked = False And chkboxTimeLimit.Checked = False Then
                    Call cMsgBoxOK("Ok", "You can only set the Exclude Product Types option in conjuction with Time Limit, Order Type and Range Discounts.", "Error", False, False)
                    NewErrorState = True
                Else
                    If lviewProdTypes.CheckedItems.Count < 1 Then
                        Call cMsgBoxOK("Ok", "If you have ticked the Exclude Product Types Discount box then you must tick at least one type from the List.", "Error", False, False)
                        NewErrorState = True
                    End If
                End If

            End If
        End If

        CheckForDiscErrors = NewErrorState

    End Function

#End Region

#Region " Utility Routines "

    ''' <summary>
    ''' Date pickers go back to the current time rather than to a blank value. Called after a row is
    ''' selected, after a removal and when the Discounts tab opens.
    ''' </summary>
    Private Sub ResetDisc()
        ' resets All Discount fields (not the DISCID field)

        txtDisc.Text = ""
        chkboxTimeLimit.Checked = False
        dtpStartDate.Value = Now
        dtpEndDate.Value = Now
        chkboxOrderType.Checked = False
        cboxOrdType.Text = ""
        chkboxProdType.Checked = False
        cboxProdType.Text = ""
        chkboxRange.Checked = False
        cboxRange.Text = ""
        chkboxExclude.Checked = False
        txtDiscAddedBy.Text = ""
        txtDiscAddedDate.Text = ""
        txtDiscModBy.Text = ""
        txtDiscModDate.Text = ""


    End Sub

#End Region


    ''' <summary>
    ''' Reads the selected row as follows: subitem 0 holds the amount, 1 the time limit flag with 2
    ''' and 3 the dates, 4 the order type flag with 5 its value, 7 the product type flag with 8, 10
    ''' the range flag with 11, 13 and 14 the added and modified user ids, 15 and 16 their dates,
    ''' and 17 the discount key. Only the exact text "YES" ticks a box.
    ''' </summary>
    Private Sub lviewDiscounts_DoubleClick(ByVal sender As Object, _
                   ByVal e As System.EventArgs) Handles lviewDiscounts.DoubleClick

        ' Displays details of selected Discounts on the form
        If lviewDiscounts.SelectedItems.Count > 0 Then
            Dim ddate As Date
            Dim mdate As Date

            btnUpdateDisc.Enabled = True
            txtDisc.Text = lviewDiscounts.SelectedItems(0).SubItems(0).Text
            If lviewDiscounts.SelectedItems(0).SubItems(1).Text = "YES" Then
                chkboxTimeLimit.Checked = True
                ' The subitem text is converted implicitly to Date under the current culture
                ' before it is assigned to the picker.
                dtpEndDate.Value = lviewDiscounts.SelectedItems(0).SubItems(3).Text
                dtpStartDate.Value = lviewDiscounts.SelectedItems(0).SubItems(2).Text
            Else
                chkboxTimeLimit.Checked = False
                dtpStartDate.Value = Now
                dtpEndDate.Value = Now
            End If

            If lviewDiscounts.SelectedItems(0).SubItems(4).Text = "YES" Then
                chkboxOrderType.Checked = True
                cboxOrdType.Text = lviewDiscounts.SelectedItems(0).SubItems(5).Text
            Else
                chkboxOrderType.Checked = False
                cboxOrdType.Text = ""
            End If

            If lviewDiscounts.SelectedItems(0).SubItems(7).Text = "YES" Then
                chkboxProdType.Checked = True
                cboxProdType.Text = lviewDiscounts.SelectedItems(0).SubItems(8).Text
            Else
                chkboxProdType.Checked = False
                cboxProdType.Text = ""
            End If

            If lviewDiscounts.SelectedItems(0).SubItems(10).Text = "YES" Then
                chkboxRange.Checked = True
                cboxRange.Text = lviewDiscounts.SelectedItems(0).SubItems(11).Text
            Else
                chkboxRange.Checked = False
                cboxRange.Text = ""
            End If


            ' Check for and load any excluded Product Types for this Discount
            ' Gets data from remote table
            Dim ThisRecordSet As ADODB.Recordset = GetData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "*", "cDISCSYSID=" & lviewDiscounts.SelectedItems(0).SubItems(17).Text)
            ' Every box is unticked first so ticks left from the previously shown discount do not
            ' remain when this one has fewer exclusions or none.
            For Each TempProdItem As ListViewItem In lviewProdTypes.Items
                TempProdItem.Checked = False
            Next
            If ThisRecordSet.RecordCount > 0 Then
                ThisRecordSet.MoveFirst()
                chkboxExclude.Checked = True
                Dim A As Short
                ' loops through recordset
                Do While Not ThisRecordSet.EOF
                    ' Loop through listview
                    For A = 0 To lviewProdTypes.Items.Count - 1
                        ' Each exclusion record ticks the first list item whose subitem 2 equals
                        ' its cPRODTYPE value, and then stops scanning. A record with no matching
                        ' item ticks nothing, yet the exclude box is still ticked.
                        If lviewProdTypes.Items(A).SubItems(2).Text = ThisRecordSet.Fields("cPRODTYPE").Value Then
                            lviewProdTypes.Items(A).Checked = True
                            Exit For
                        End If
                    Next
                    ThisRecordSet.MoveNext()
                Loop
            Else
                chkboxExclude.Checked = False
            End If


            ' Gets the Added By Person Name
            Dim ThisRecordset2 As ADODB.Recordset = New ADODB.Recordset()
            ' Single quotes in the user id are doubled so the value stays inside the SQL string
            ' literal. If no staff row matches, the name box is left empty.
            Dim SQLQuery As String = "SELECT FORENAME,SURNAME FROM s3STAFF WHERE USERid='" & Replace(lviewDiscounts.SelectedItems(0).SubItems(13).Text, "'", "''") & "'"
            ThisRecordset2.Open(SQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If ThisRecordset2.RecordCount > 0 Then
                txtDiscAddedBy.Text = ThisRecordset2.Fields("FORENAME").Value + " " + ThisRecordset2.Fields("SURNAME").Value
            Else
                txtDiscAddedBy.Text = ""
            End If
            ' The same Recordset object is reused for the modified-by lookup, so it is closed here
            ' before being opened again.
            ThisRecordset2.Close()

            ' Gets the Modified By Person Name
            SQLQuery = "SELECT FORENAME,SURNAME FROM s3STAFF WHERE USERid='" & Replace(lviewDiscounts.SelectedItems(0).SubItems(14).Text, "'", "''") & "'"
            ThisRecordset2.Open(SQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If ThisRecordset2.RecordCount > 0 Then
                txtDiscModBy.Text = ThisRecordset2.Fields("FORENAME").Value + " " + ThisRecordset2.Fields("SURNAME").Value
            Else
                txtDiscModBy.Text = ""
            End If
            ThisRecordset2.Close()

            ' The list text is parsed back to a Date and reformatted as day/month/year with a
            ' 24-hour clock, so 2:05 PM shows as 14:05.
            ddate = lviewDiscounts.SelectedItems(0).SubItems(15).Text
            txtDiscAddedDate.Text = Format(ddate, "dd/MM/yyyy HH:mm")

            mdate = lviewDiscounts.SelectedItems(0).SubItems(16).Text
            txtDiscModDate.Text = Format(mdate, "dd/MM/yyyy HH:mm")

        End If

    End Sub

    ''' <summary>
    ''' Update is disabled because a single click only selects a row, and the fields are filled only
    ''' on double-click. ResetDisc clears the previous row's values so they are not shown against
    ''' the new selection.
    ''' </summary>
    Private Sub lviewDiscounts_SelectedIndexChanged(ByVal sender As Object, _
                                                    ByVal e As System.EventArgs) Handles lviewDiscounts.SelectedIndexChanged
        ' Controls Buttons and Creates Exclusion List

        If lviewDiscounts.SelectedItems.Count > 0 Then
            ' Enables Remove button
            btnRemoveDisc.Enabled = True
            btnUpdateDisc.Enabled = False
            Call ResetDisc()
            Call PopDiscExclusions()

        Else
            ' Disables Remove button
            btnRemoveDisc.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Must be called only with a discount row selected, because it reads SelectedItems(0). Each
    ''' exclusion becomes an item holding the type code, then the description, then the exclusion's
    ''' own SYSID. The outer join is on the stored product type id.
    ''' </summary>
    Private Sub PopDiscExclusions()
        ' Populates discount exclusion list

        Dim ThisRecordSet As New ADODB.Recordset()
        Dim mySQLQuery As String = ""
        Dim TempStr As String = ""

        mySQLQuery = "SELECT s3CUSTOMERDISCOUNTSEXCLUSIONS.SYSID AS ID, s3CUSTOMERDISCOUNTSEXCLUSIONS.cDISCSYSID, s3CUSTOMERDISCOUNTSEXCLUSIONS.cPRODTYPE, s3STOCKTYPES.sTYPECODE, s3STOCKTYPES.sTYPEDESC FROM s3CUSTOMERDISCOUNTSEXCLUSIONS LEFT OUTER JOIN s3STOCKTYPES ON s3CUSTOMERDISCOUNTSEXCLUSIONS.cPRODTYPE = s3STOCKTYPES.SYSID " & _
                     "WHERE cDISCSYSID=" & lviewDiscounts.SelectedItems(0).SubItems(17).Text

        ThisRecordSet.Open(mySQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        ' The list is cleared even when no records come back, so the previous discount's
        ' exclusions disappear.
        lviewExclusions.Items.Clear()

        If ThisRecordSet.RecordCount > 0 Then
            ThisRecordSet.MoveFirst()

            Do While Not ThisRecordSet.EOF
                TempStr = ThisRecordSet.Fields("sTYPECODE").Value
                Dim TempListItem As New ListViewItem(TempStr)
                TempListItem.SubItems.Add(ThisRecordSet.Fields("sTYPEDESC").Value)
                TempListItem.SubItems.Add(ThisRecordSet.Fields("ID").Value)

                lviewExclusions.Items.AddRange(New ListViewItem() {TempListItem})
                ThisRecordSet.MoveNext()
            Loop
        End If

        ThisRecordSet.Close()

    End Sub
    ''' <summary>
    ''' Acts only when cMsgBox returns 1. Exclusions are deleted before the discount itself, and
    ''' both deletes read subitem 17 before the row is removed from the list, because after Remove
    ''' SelectedItems no longer holds that row.
    ''' </summary>
    Private Sub btnRemoveDisc_Click(ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles btnRemoveDisc.Click

        ' Deletes the Selected Customer Discount

        If cMsgBox("Yes", "No", "Are you sure you want to Remove this Discount and any associated Product Type Exclusions?", "Confirm Discount Removal", False, False) = 1 Then
            DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cDISCSYSID=" & lviewDiscounts.SelectedItems(0).SubItems(17).Text)

            DelData("s3CUSTOMERDISCOUNTS", "SYSID=" & lviewDiscounts.SelectedItems(0).SubItems(17).Text)

            lviewDiscounts.SelectedItems(0).Remove()
            ' The removed row can no longer be edited, so update is switched off and the fields
            ' are cleared.
            btnUpdateDisc.Enabled = False
            Call ResetDisc()
            Call PopCustDiscs()
        End If

    End Sub

    ''' <summary>
    ''' Runs on every tab change but acts only when tpCustDisc is selected. In new mode the panel is
    ''' disabled; otherwise the customer's type description is looked up, and the panel is enabled
    ''' and the list filled only when that description is not "End User". If no customer row matches
    ''' lblSYSID, the panel keeps whatever enabled state it had before.
    ''' </summary>
    Private Sub tcCustomers_SelectedIndexChanged(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles tcCustomers.SelectedIndexChanged
        ' If Selected Tab is Discounts then Populate the List

        If tcCustomers.SelectedTab.Name = "tpCustDisc" Then
            ' The list and fields are cleared on every visit to the tab, even when the panel ends
            ' up disabled.
            lviewDiscounts.Items.Clear()
            ResetDisc()

            If myNewMode Then
                pDisc.Enabled = False
            Else

                Dim ThisRecordSet As New ADODB.Recordset()
                Dim mySQLQuery As String = ""

                ' Disables discount panel if End User selected
                mySQLQuery = "SELECT s3CUSTOMERTYPES.DESCRIPTION AS CUSTDESC FROM s3CUSTOMER "
                mySQLQuery = mySQLQuery & "LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                mySQLQuery = mySQLQuery & "WHERE s3CUSTOMER.SYSID = " & lblSYSID.Text

                ThisRecordSet.Open(mySQLQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                If ThisRecordSet.RecordCount > 0 Then
                    If ThisRecordSet.Fields("CUSTDESC").Value = "End User" Then
                        pDisc.Enabled = False
                    Else
                        pDisc.Enabled = True
                        PopCustDiscs()
                    End If
                End If

                ThisRecordSet.Close()
            End If
        End If

    End Sub

End Class
