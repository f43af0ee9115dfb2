' Runs the discounts tab of the customer form: it checks what was typed for a discount, clears the
' entry controls, loads a chosen discount into them, removes discounts, and decides whether the
' tab can be used for the current customer. Each discount handler reads the chosen row of
' lviewDiscounts, where column 17 holds the discount's SYSID and keys every exclusion query and
' delete. A single click resets the controls and lists that discount's exclusions. A double-click
' then copies the row into the controls and turns on the update button. Queries run through
' myDad.myConnection or the GetData and DelData helpers.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class frmCustomers
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when a rule fails, so True means "do not save". Every check after the first
    ''' runs only while Result is still False, so the user sees just the first failing rule's
    ''' message.
    ''' </summary>
    Private Function CheckForDiscErrors() As Boolean
        Dim Result As Boolean = False

        If Result = False Then
            ' Time Limit does not count here, so a discount with only a time limit is rejected.
            If chkboxProdType.Checked = False And chkboxOrderType.Checked = False And chkboxRange.Checked = False And chkboxExclude.Checked = False Then
                cMsgBoxOK("Ok", "You must Tick a Discount Option to Assign the Discount to.", "Error", False, False)
                Result = True
            End If
        End If

        If Result = False Then
            ' Only an empty box or the exact text "0" is refused here; "0.00" or " " get past this
            ' check.
            If txtDisc.Text = "" Or txtDisc.Text = "0" Then
                cMsgBoxOK("Ok", "You Cannot Add this Discount as it is blank or Zero valued.", "Error", False, False)
                Result = True
            End If
        End If

        If Result = False Then
            If chkboxProdType.Checked = True Then
                If cboxProdType.Text = "" Then
                    cMsgBoxOK("Ok", "If you have ticked the Product Type Discount box then you must choose a Product Type from the drop down box.", "Error", False, False)
                    Result = True
                End If
            End If
        End If

        If Result = False Then
            If chkboxOrderType.Checked = True Then
                If cboxOrdType.Text = "" Then
                    cMsgBoxOK("Ok", "If you have ticked the Order Type Discount box then you must choose a Order Type from the drop down box.", "Error", False, False)
                    Result = True
                End If
            End If
        End If

        If Result = False Then
            If chkboxRange.Checked = True Then
                If cboxRange.Text = "" Then
                    cMsgBoxOK("Ok", "If you have ticked the Range Discount box then you must choose a Range from the drop down box.", "Error", False, False)
                    Result = True
                End If
            End If
        End If

        If Result = False Then
            If chkboxExclude.Checked = True Then
                ' Exclude needs Range, Order Type or Time Limit ticked as well. For example,
                ' Exclude with only Product Type ticked gets the first message, and the
                ' ticked-types count is not checked.
                If chkboxRange.Checked = False And chkboxOrderType.Checked = False And chkboxTimeLimit.Checked = False Then
                    cMsgBoxOK("Ok", "You can only set the Exclude Product Types option in conjuction with Time Limit, Order Type and Range Discounts.", "Error", False, False)
                    Result = True
                ElseIf lviewProdTypes.CheckedItems.Count < 1 Then
                    cMsgBoxOK("Ok", "If you have ticked the Exclude Product Types Discount box then you must tick at least one type from the List.", "Error", False, False)
                    Result = True
                End If
            End If
        End If

        CheckForDiscErrors = Result
    End Function


    ''' <summary>
    ''' Sets both date pickers to the current time rather than clearing them. It leaves
    ''' lviewProdTypes ticks and lviewExclusions as they are.
    ''' </summary>
    Private Sub ResetDisc()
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

    Private Sub lviewDiscounts_DockChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewDiscounts.DockChanged

    End Sub

    ''' <summary>
    ''' Fills the entry controls from the chosen row's columns. Column 0 is the amount. Columns 1,
    ''' 4, 7 and 10 are "YES" flags for time limit, order type, product type and range, and each
    ''' flag is followed by its value column. Columns 13 and 14 hold the adding and modifying user
    ''' ids, 15 and 16 their timestamps, and 17 the SYSID.
    ''' </summary>
    Private Sub lviewDiscounts_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewDiscounts.DoubleClick
        Dim myDate1 As Date
        Dim myDate2 As Date
        Dim rsUsers As Recordset
        Dim SQLstring As String
        Dim myReader2 As Recordset
        Dim intResult As Short
        Dim intResult2 As Short

        If lviewDiscounts.SelectedItems.Count > 0 Then
            btnUpdateDisc.Enabled = True
            txtDisc.Text = lviewDiscounts.SelectedItems(0).SubItems(0).Text

            If lviewDiscounts.SelectedItems(0).SubItems(1).Text = "YES" Then
                chkboxTimeLimit.Checked = True
                dtpEndDate.Value = CDate(lviewDiscounts.SelectedItems(0).SubItems(3).Text)
                dtpStartDate.Value = CDate(lviewDiscounts.SelectedItems(0).SubItems(2).Text)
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

            ' Val turns a non-numeric SYSID cell into 0, so the filter then matches rows with
            ' cDISCSYSID=0.
            myReader2 = GetData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "*", "cDISCSYSID=" & Val(lviewDiscounts.SelectedItems(0).SubItems(17).Text))
            ' Unticks every product type first, so ticks from the discount shown before do not
            ' carry over.
            For intResult = 0 To (lviewProdTypes.Items.Count - 1)
                lviewProdTypes.Items(intResult).Checked = False
            Next
            If myReader2.RecordCount > 0 Then
                myReader2.MoveFirst()
                chkboxExclude.Checked = True
                intResult = 0
                Do While Not myReader2.EOF
                    For intResult = 0 To (lviewProdTypes.Items.Count - 1)
                        ' An exclusion ticks the first product type whose third column equals its
                        ' cPRODTYPE. Exclude is ticked whenever at least one exclusion row exists,
                        ' even if none of them match a listed type.
                        If lviewProdTypes.Items(intResult).SubItems(2).Text = myReader2.Fields("cPRODTYPE").Value Then
                            lviewProdTypes.Items(intResult).Checked = True
                            Exit For
                        End If
                    Next

                    myReader2.MoveNext()
                Loop
            Else
                chkboxExclude.Checked = False
            End If

            ' One recordset serves both staff lookups. The Finally blocks close it after each
            ' lookup so it can be opened again. Single quotes in the user id are doubled so they
            ' stay inside the SQL string literal.
            rsUsers = New Recordset
            'Added By
            SQLstring = "SELECT FORENAME,SURNAME FROM s3STAFF WHERE USERid='" & Replace(lviewDiscounts.SelectedItems(0).SubItems(13).Text, "'", "''") & "'"
            rsUsers.Open(SQLstring, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            Try
                If rsUsers.RecordCount > 0 Then
                    txtDiscAddedBy.Text = rsUsers.Fields("FORENAME").Value + " " + rsUsers.Fields("SURNAME").Value
                Else
                    txtDiscAddedBy.Text = ""
                End If
            Finally
                rsUsers.Close()
            End Try

            'MOD BY
            SQLstring = "SELECT FORENAME,SURNAME FROM s3STAFF WHERE USERid='" & Replace(lviewDiscounts.SelectedItems(0).SubItems(14).Text, "'", "''") & "'"
            rsUsers.Open(SQLstring, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            Try
                If rsUsers.RecordCount > 0 Then
                    txtDiscModBy.Text = rsUsers.Fields("FORENAME").Value + " " + rsUsers.Fields("SURNAME").Value
                Else
                    txtDiscModBy.Text = ""
                End If
            Finally
                rsUsers.Close()
            End Try

            ' CType reads the cell text with the current culture's date rules. The box then shows
            ' day-first, 24-hour time to the minute, dropping any seconds.
            myDate1 = CType(lviewDiscounts.SelectedItems(0).SubItems(15).Text, Date)
            txtDiscAddedDate.Text = Format(myDate1, "dd/MM/yyyy HH:mm")

            myDate2 = CType(lviewDiscounts.SelectedItems(0).SubItems(16).Text, Date)
            txtDiscModDate.Text = Format(myDate2, "dd/MM/yyyy HH:mm")


        End If
    End Sub

    ''' <summary>
    ''' A single click turns on Remove but turns off Update until a double-click loads the row. It
    ''' then clears the controls and refreshes the exclusions list for the newly chosen discount.
    ''' </summary>
    Private Sub lviewDiscounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewDiscounts.SelectedIndexChanged
        If lviewDiscounts.SelectedItems.Count > 0 Then
            btnRemoveDisc.Enabled = True
            btnUpdateDisc.Enabled = False
            ResetDisc()
            PopDiscExclusions()
        Else
            btnRemoveDisc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Needs a chosen row in lviewDiscounts, because it reads SelectedItems(0) with no count check.
    ''' The LEFT OUTER JOIN keeps exclusions whose product type has no s3STOCKTYPES row.
    ''' Convert.ToString turns their null code and description into empty text.
    ''' </summary>
    Private Sub PopDiscExclusions()
        Dim rsExclusions As Recordset
        Dim SQLstring As String = ""
        Dim TypeCode As String = ""
        Dim myListViewItem As System.Windows.Forms.ListViewItem

        rsExclusions = New Recordset

        SQLstring = "SELECT s3CUSTOMERDISCOUNTSEXCLUSIONS.SYSID AS ID, s3CUSTOMERDISCOUNTSEXCLUSIONS.cDISCSYSID, s3CUSTOMERDISCOUNTSEXCLUSIONS.cPRODTYPE, s3STOCKTYPES.sTYPECODE, s3STOCKTYPES.sTYPEDESC FROM s3CUSTOMERDISCOUNTSEXCLUSIONS LEFT OUTER JOIN s3STOCKTYPES ON s3CUSTOMERDISCOUNTSEXCLUSIONS.cPRODTYPE = s3STOCKTYPES.SYSID WHERE cDISCSYSID=" & Val(lviewDiscounts.SelectedItems(0).SubItems(17).Text)
        rsExclusions.Open(SQLstring, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

        lviewExclusions.Items.Clear()

        If rsExclusions.RecordCount > 0 Then
            rsExclusions.MoveFirst()
            Do While Not rsExclusions.EOF
                TypeCode = Convert.ToString(rsExclusions.Fields("sTYPECODE").Value)
                myListViewItem = New Windows.Forms.ListViewItem(TypeCode)

                myListViewItem.SubItems.Add(Convert.ToString(rsExclusions.Fields("sTYPEDESC").Value))
                ' The third column holds the exclusion row's own SYSID, not the product type id.
                myListViewItem.SubItems.Add(rsExclusions.Fields("ID").Value)
                lviewExclusions.Items.AddRange(New Windows.Forms.ListViewItem() {myListViewItem})
                rsExclusions.MoveNext()
            Loop
        End If

        rsExclusions.Close()
    End Sub

    ''' <summary>
    ''' cMsgBox returning 1 means the first button, "Yes", was chosen. Exclusions are deleted before
    ''' their parent discount, both matched on the SYSID in column 17.
    ''' </summary>
    Private Sub btnRemoveDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveDisc.Click

        If cMsgBox("Yes", "No", "Are you sure you want to Remove this Discount and any associated Product Type Exclusions?", "Confirm Discount Removal", False, False) = 1 Then
            DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cDISCSYSID=" & Val(lviewDiscounts.SelectedItems(0).SubItems(17).Text))
            DelData("s3CUSTOMERDISCOUNTS", "SYSID=" & Val(lviewDiscounts.SelectedItems(0).SubItems(17).Text))

            ' Removing the row clears the selection, so Update is turned off and the controls are
            ' reset to match before PopCustDiscs runs.
            lviewDiscounts.SelectedItems(0).Remove()
            btnUpdateDisc.Enabled = False
            ResetDisc()

            PopCustDiscs()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the tab named "tpCustDisc" becomes current. It always empties the discount
    ''' list and the controls first.
    ''' </summary>
    Private Sub tcCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcCustomers.SelectedIndexChanged
        Dim SQLstring As String
        Dim tmpRS As Recordset

        If tcCustomers.SelectedTab.Name = "tpCustDisc" Then
            lviewDiscounts.Items.Clear()
            ResetDisc()

            ' A customer still in new mode has no stored SYSID to look up, so the panel is
            ' disabled without a query.
            If myNewMode = True Then
                pDisc.Enabled = False
            Else
                tmpRS = New Recordset
                SQLstring = "SELECT s3CUSTOMERTYPES.DESCRIPTION AS CUSTDESC FROM s3CUSTOMER "
                SQLstring = SQLstring & "LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                ' Val of lblSYSID.Text gives the customer's key, and 0 if the label is not
                ' numeric.
                SQLstring = SQLstring & "WHERE s3CUSTOMER.SYSID = " & Val(lblSYSID.Text)
                tmpRS.Open(SQLstring, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

                If tmpRS.RecordCount > 0 Then
                    ' An exact "End User" type description disables the panel. If no customer row
                    ' is found, pDisc keeps whatever enabled state it had and PopCustDiscs is not
                    ' called.
                    If Convert.ToString(tmpRS.Fields("CUSTDESC").Value) = "End User" Then
                        pDisc.Enabled = False
                    Else
                        pDisc.Enabled = True
                        PopCustDiscs()
                    End If
                End If

                tmpRS.Close()
            End If
        End If
    End Sub

End Class
