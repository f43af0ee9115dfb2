' Loads one customer's discount rows from the database into lviewDiscounts, and writes that list
' back. PopCustDiscs reads each row through ADODB and looks up the order type, stock type and
' range names. btnUpdateDisc_Click writes the selected row's edited fields column by column,
' rebuilds its exclusions and reloads the list. btnSaveDisc_Click deletes all of the customer's
' discounts and re-inserts every list row inside one OleDb transaction. Both handlers rely on
' PopCustDiscs having filled the list, because they read values back by fixed sub-item position.
Imports ADODB
Imports System.Data.OleDb


Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Builds one list item per discount row with a fixed layout. The item text is the discount.
    ''' Columns 1-3 hold the date flag, start and end. Columns 4-6, 7-9 and 10-12 each hold a "YES"
    ''' flag, a looked-up name and an id, for order type, product type and range. Columns 13-16 hold
    ''' the audit fields and column 17 holds SYSID.
    ''' </summary>
    Private Sub PopCustDiscs()

        Dim i As Short

        Dim rsDisc As New ADODB.Recordset
        Dim lSQLString As String
        Dim lProdType As Long
        Dim lRangeType As Long

        ' One recordset serves all three name lookups, so it is closed after each lookup before
        ' the next Open reuses it.
        Dim rsTypeCodes As New ADODB.Recordset

        lProdType = 0
        lRangeType = 0

        Try


            ' Doubling single quotes keeps a quote inside the customer id from ending the SQL
            ' string literal.
            lSQLString = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID='" & Replace(lblSYSID.Text, "'", "''") & "'"
            ' A keyset cursor lets RecordCount return the real row count, which the loop below
            ' depends on.
            rsDisc.Open(lSQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' The exclusions list is emptied here but not filled by this method.
            lviewDiscounts.Items.Clear()
            lviewExclusions.Items.Clear()

            Dim lvi As ListViewItem

            Dim x As Double

            ' The copy-discounts panel is shown only when the customer has at least one stored
            ' discount.
            If rsDisc.RecordCount > 0 Then
                pCopyDiscs.Visible = True
                rsDisc.MoveFirst()

                ' The loop runs RecordCount times and steps with MoveNext, so each row is visited
                ' once.
                For i = 1 To rsDisc.RecordCount

                    x = rsDisc("cDISCOUNT").Value
                    ' The Double becomes the item's display text, for example 12.5 shows as
                    ' "12.5". The save handler parses this text back with CDbl.
                    lvi = New ListViewItem(x)
                    ' A null start date leaves both the flag column and the start column blank,
                    ' which keeps every later column at its fixed index.
                    If rsDisc("cDISCOUNTSTARTDATE").Value Is DBNull.Value Then
                        lvi.SubItems.Add("")
                        lvi.SubItems.Add("")
                    Else
                        lvi.SubItems.Add("YES")
                        lvi.SubItems.Add(rsDisc("cDISCOUNTSTARTDATE").Value)
                    End If

                    If rsDisc("cDISCOUNTENDDATE").Value Is DBNull.Value Then
                        lvi.SubItems.Add("")
                    Else
                        lvi.SubItems.Add(rsDisc("cDISCOUNTENDDATE").Value)
                    End If

                    ' A zero from FixNullInt means no order type, and three blanks keep the column
                    ' count. When the id is set but no lookup row exists, the flag still reads
                    ' "YES" while the name and id columns stay blank.
                    If FixNullInt(rsDisc("cORDTYPE").Value) = 0 Then
                        lvi.SubItems.Add("")
                        lvi.SubItems.Add("")
                        lvi.SubItems.Add("")
                    Else
                        lvi.SubItems.Add("YES")
                        lSQLString = "SELECT * FROM s3ORDERTYPELEVEL2 WHERE SYSID=" & rsDisc("cORDTYPE").Value.ToString
                        rsTypeCodes.Open(lSQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If rsTypeCodes.RecordCount > 0 Then
                            lvi.SubItems.Add(rsTypeCodes("lDESC").Value)
                            lvi.SubItems.Add(rsDisc("cORDTYPE").Value)
                        Else
                            lvi.SubItems.Add("")
                            lvi.SubItems.Add("")
                        End If
                        ' Closing here is required because the next lookup calls Open on the same
                        ' recordset.
                        rsTypeCodes.Close()

                    End If

                    lProdType = FixNullInt(rsDisc("cPRODTYPE").Value)
                    If lProdType = 0 Then
                        lvi.SubItems.Add("")
                        lvi.SubItems.Add("")
                        lvi.SubItems.Add("")
                    Else
                        lvi.SubItems.Add("YES")

                        lSQLString = "SELECT * FROM s3STOCKTYPES WHERE SYSID=" & rsDisc("cPRODTYPE").Value.ToString
                        rsTypeCodes.Open(lSQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If rsTypeCodes.RecordCount > 0 Then
                            lvi.SubItems.Add(rsTypeCodes("sTYPECODE").Value)
                            lvi.SubItems.Add(rsDisc("cPRODTYPE").Value)
                        Else
                            lvi.SubItems.Add("")
                            lvi.SubItems.Add("")
                        End If
                        rsTypeCodes.Close()
                    End If

                    lRangeType = FixNullInt(rsDisc("cRANGETYPE").Value)
                    If lRangeType = 0 Then
                        lvi.SubItems.Add("")
                        lvi.SubItems.Add("")
                        lvi.SubItems.Add("")
                    Else
                        lvi.SubItems.Add("YES")
                        lSQLString = "SELECT * FROM s3RANGES WHERE SYSID=" & rsDisc("cRANGETYPE").Value.ToString
                        rsTypeCodes.Open(lSQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If rsTypeCodes.RecordCount > 0 Then

                            lvi.SubItems.Add(rsTypeCodes("rRANGENAME").Value)
                            lvi.SubItems.Add(rsDisc("cRANGETYPE").Value)
                        Else
                            lvi.SubItems.Add("")
                            lvi.SubItems.Add("")
                        End If
                        rsTypeCodes.Close()
                    End If


                    ' The audit fields land at indexes 13 to 16 in this order: added by, updated
                    ' by, added time, updated time. The save handler reads them back by these
                    ' positions.
                    lvi.SubItems.Add(rsDisc("cADDEDBY").Value)
                    lvi.SubItems.Add(rsDisc("cLUPDBY").Value)
                    lvi.SubItems.Add(rsDisc("cADATETIME").Value)
                    lvi.SubItems.Add(rsDisc("cLDATETIME").Value)
                    lvi.SubItems.Add(rsDisc("SYSID").Value) '<--- 17 - Disc SYSID
                    lviewDiscounts.Items.AddRange(New ListViewItem() {lvi})
                    rsDisc.MoveNext()
                Next
            Else
                pCopyDiscs.Visible = False
            End If


            rsDisc.Close()



        Catch oerr As Exception
            ' Each recordset is closed only if its state has the open bit set, so a failure before
            ' any Open doesn't raise a second error here.
            If (rsTypeCodes.State And ObjectStateEnum.adStateOpen) <> 0 Then rsTypeCodes.Close()
            If (rsDisc.State And ObjectStateEnum.adStateOpen) <> 0 Then rsDisc.Close()
            cMsgBoxOK("Ok", "Error Retrieving the Customer Discounts.", "Error", False, False)
        End Try

    End Sub 'PopCustDiscs


#Region " Customer Discount Updating "
    ''' <summary>
    ''' Writes changes to the currently selected discount straight to the table with separate
    ''' UpdateData calls. None of these calls is wrapped in a transaction.
    ''' </summary>
    Private Sub btnUpdateDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDisc.Click
        Dim retDisc As Boolean
        Dim dDisc As Double
        Dim sStart As String
        Dim sEnd As String
        Dim sDiscSysid As String
        Dim sSQLString As String
        Dim itmp As Short
        Dim sHead As String
        Dim lNewSeed As Long


        ' The update proceeds only when CheckForDiscErrors returns False.
        retDisc = CheckForDiscErrors()


        If retDisc = False Then
            ' Nothing is written unless cMsgBox returns 1.
            If cMsgBox("Yes", "No", "Update This Discount To The Customer?", "Please Confirm", False, False) = 1 Then
                dDisc = CDbl(txtDisc.Text)
                sStart = ""
                sEnd = ""
                ' Column 17 holds the row's SYSID, so a discount row must be selected before this
                ' runs.
                sDiscSysid = lviewDiscounts.SelectedItems(0).SubItems(17).Text
                ' The invariant culture always gives a point as the decimal separator, for example
                ' 12.5 rather than "12,5", whatever the user's locale.
                UpdateData("s3CUSTOMERDISCOUNTS", "cDISCOUNT", dDisc.ToString(System.Globalization.CultureInfo.InvariantCulture), "SYSID=" & sDiscSysid)

                If chkboxTimeLimit.Checked = True Then
                    ' Dates are sent as quoted MM/dd/yyyy literals. The unticked branch sends an
                    ' unquoted NULL, which clears both columns.
                    UpdateData("s3CUSTOMERDISCOUNTS", "cDISCOUNTSTARTDATE", "'" & Format(dtpStartDate.Value, "MM/dd/yyyy") & "'", "SYSID=" & sDiscSysid)
                    UpdateData("s3CUSTOMERDISCOUNTS", "cDISCOUNTENDDATE", "'" & Format(dtpEndDate.Value, "MM/dd/yyyy") & "'", "SYSID=" & sDiscSysid)
                Else
                    UpdateData("s3CUSTOMERDISCOUNTS", "cDISCOUNTSTARTDATE", "NULL", "SYSID=" & sDiscSysid)
                    UpdateData("s3CUSTOMERDISCOUNTS", "cDISCOUNTENDDATE", "NULL", "SYSID=" & sDiscSysid)
                End If


                If chkboxOrderType.Checked = True Then
                    ' With the box ticked but the change flag False, the stored order type is left
                    ' as it is. Only unticking writes NULL.
                    If bOrdTypeChange = True Then
                        UpdateData("s3CUSTOMERDISCOUNTS", "cORDTYPE", arrORDTYPES(cboxOrdType.SelectedIndex).SYSID.ToString, "SYSID=" & sDiscSysid)
                    End If
                Else
                    UpdateData("s3CUSTOMERDISCOUNTS", "cORDTYPE", "NULL", "SYSID=" & sDiscSysid)
                End If

                If chkboxProdType.Checked = True Then
                    If bProdTypeChange = True Then
                        UpdateData("s3CUSTOMERDISCOUNTS", "cPRODTYPE", arrPRODTYPES(cboxProdType.SelectedIndex).SYSID.ToString, "SYSID=" & sDiscSysid)
                    End If
                Else
                    UpdateData("s3CUSTOMERDISCOUNTS", "cPRODTYPE", "NULL", "SYSID=" & sDiscSysid)
                End If


                If chkboxRange.Checked = True Then
                    If bRangeTypeChange = True Then
                        UpdateData("s3CUSTOMERDISCOUNTS", "cRANGETYPE", arrRANGES(cboxRange.SelectedIndex).SYSID.ToString, "SYSID=" & sDiscSysid)
                    End If

                Else
                    UpdateData("s3CUSTOMERDISCOUNTS", "cRANGETYPE", "NULL", "SYSID=" & sDiscSysid)
                End If

                'Update the Last Updated Info.
                UpdateData("s3CUSTOMERDISCOUNTS", "cLUPDBY", Str(myDad.UserId), "SYSID=" & sDiscSysid)
                ' The last-updated time is written in 24-hour form to the minute.
                UpdateData("s3CUSTOMERDISCOUNTS", "cLDATETIME", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSID=" & sDiscSysid)

                'Handle the Project Exclusions
                If chkboxExclude.Checked = True Then
                    'first delete the old project exclusions
                    DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cDISCSYSID=" & sDiscSysid)
                    ' The old exclusions were removed just above. One new row, keyed by a fresh
                    ' GetNewSeed value, is then inserted for each ticked product type, with the
                    ' product type taken from sub-item 2 of lviewProdTypes.
                    itmp = 0
                    sHead = "SYSID,cCUSTID,cDISCSYSID,cPRODTYPE"
                    For itmp = 0 To (lviewProdTypes.Items.Count - 1)

                        If lviewProdTypes.Items(itmp).Checked = True Then

                            lNewSeed = GetNewSeed(myDad)
                            sSQLString = lNewSeed.ToString & ","
                            sSQLString = sSQLString & lblSYSID.Text & ","
                            sSQLString = sSQLString & sDiscSysid & ","
                            sSQLString = sSQLString & lviewProdTypes.Items(itmp).SubItems(2).Text

                            SaveData("s3CUSTOMERDISCOUNTSEXCLUSIONS", sHead, sSQLString)

                        End If

                    Next

                Else
                    DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", "cDISCSYSID=" & sDiscSysid)
                End If

                ' Clearing the change flags means the next edit writes a lookup column only if its
                ' combo is changed again.
                bOrdTypeChange = False
                bProdTypeChange = False
                bRangeTypeChange = False

                ' The form is reset and the list reloaded from the table, so the list shows what
                ' was stored. The update button is disabled again.
                ResetDisc()
                PopCustDiscs()
                btnUpdateDisc.Enabled = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Replaces all of the customer's discounts with the rows now in the list. The delete and every
    ''' insert share one transaction, so either all rows are saved or none are.
    ''' </summary>
    Private Sub btnSaveDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDisc.Click
        Dim i As Short
        Dim InsCmd As New OleDbCommand
        Dim dtEnter As Date
        Dim dtAdd As Date
        Dim dtEnd As Date
        Dim dtUpd As Date
        Dim myParent As frmBellerophon = myDad
        Dim sSQLString As String
        Dim lDiscID As Long
        Dim trn As OleDbTransaction = Nothing

        If cMsgBox("Yes", "No", "Are you sure you want to Save the Discount Changes?", "Confirm Discount Save", False, False) = 1 Then

            Try

                'First, Delete all the Current Customer Discounts
                sSQLString = "DELETE FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID='" & Replace(lblSYSID.Text, "'", "''") & "'"

                ' The transaction is set on InsCmd once. That command is reused for every insert,
                ' so each insert stays in the same transaction.
                trn = myParent.myOleConnection.BeginTransaction()
                InsCmd.CommandText = sSQLString
                InsCmd.Connection = myParent.myOleConnection
                InsCmd.Transaction = trn
                ' ExecuteScalar runs the DELETE and its result is ignored.
                InsCmd.ExecuteScalar()

                For i = 0 To (lviewDiscounts.Items.Count - 1)
                    ' Every row keeps the SYSID held in column 17, so its exclusions stay linked.
                    lDiscID = lviewDiscounts.Items(i).SubItems(17).Text

                    With lviewDiscounts
                        ' Both date columns are always listed. The start and end placeholders are
                        ' always added, bound to NULL when columns 2 or 3 are empty, so each listed
                        ' date column has its own placeholder.
                        If .Items(i).SubItems(1).Text = "YES" Then
                            sSQLString = "INSERT INTO s3CUSTOMERDISCOUNTS (SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE,cDISCOUNTENDDATE,"
                            sSQLString = sSQLString & "cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                        Else
                            sSQLString = "INSERT INTO s3CUSTOMERDISCOUNTS (SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE,cDISCOUNTENDDATE,"
                            sSQLString = sSQLString & "cORDTYPE,cPRODTYPE,cRANGETYPE,cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                        End If

                        ' The command is reused for every row, so old parameters are removed
                        ' first. OleDb binds "?" placeholders by position, not by name, so the
                        ' AddWithValue calls must follow the column list order.
                        InsCmd.Parameters.Clear()
                        sSQLString = sSQLString & " VALUES ("
                        ' SYSID is written into the SQL text as a number rather than as a
                        ' parameter.
                        sSQLString = sSQLString & lDiscID.ToString & ",?,"
                        InsCmd.Parameters.AddWithValue("@cCUSTID", lblSYSID.Text)
                        sSQLString = sSQLString & "?,"
                        InsCmd.Parameters.AddWithValue("@cDISCOUNT", CDbl(.Items(i).SubItems(0).Text))

                        'Start Date
                        If .Items(i).SubItems(2).Text <> "" Then
                            ' The column text is converted to Date implicitly, then reformatted as
                            ' MM/dd/yyyy before binding.
                            dtEnter = .Items(i).SubItems(2).Text
                            sSQLString = sSQLString & "?,"
                            InsCmd.Parameters.AddWithValue("@cDISCOUNTSTARTDATE", Format(dtEnter, "MM/dd/yyyy"))
                        Else
                            sSQLString = sSQLString & "?,"
                            InsCmd.Parameters.AddWithValue("@cDISCOUNTSTARTDATE", DBNull.Value)
                        End If

                        'End Date
                        If .Items(i).SubItems(3).Text <> "" Then
                            dtEnd = .Items(i).SubItems(3).Text
                            sSQLString = sSQLString & "?,"
                            InsCmd.Parameters.AddWithValue("@cDISCOUNTENDDATE", Format(dtEnd, "MM/dd/yyyy"))
                        Else
                            sSQLString = sSQLString & "?,"
                            InsCmd.Parameters.AddWithValue("@cDISCOUNTENDDATE", DBNull.Value)
                        End If

                        'Order Type
                        sSQLString = sSQLString & "?,"
                        If .Items(i).SubItems(4).Text = "YES" Then
                            InsCmd.Parameters.AddWithValue("@cORDTYPE", .Items(i).SubItems(6).Text)
                        Else
                            ' When the flag column isn't "YES", an empty string is bound instead
                            ' of a null.
                            InsCmd.Parameters.AddWithValue("@cORDTYPE", "")
                        End If

                        'Prod Type
                        sSQLString = sSQLString & "?,"
                        If .Items(i).SubItems(7).Text = "YES" Then
                            InsCmd.Parameters.AddWithValue("@cPRODTYPE", .Items(i).SubItems(9).Text)
                        Else
                            InsCmd.Parameters.AddWithValue("@cPRODTYPE", "")
                        End If

                        'Range Type
                        sSQLString = sSQLString & "?,"
                        If .Items(i).SubItems(10).Text = "YES" Then
                            InsCmd.Parameters.AddWithValue("@cRANGETYPE", .Items(i).SubItems(12).Text)
                        Else
                            InsCmd.Parameters.AddWithValue("@cRANGETYPE", "")
                        End If

                        sSQLString = sSQLString & "?,"
                        InsCmd.Parameters.AddWithValue("@cADDEDBY", .Items(i).SubItems(13).Text)

                        ' Column 15 holds the added time and column 16 the updated time, matching
                        ' the order in which PopCustDiscs added them.
                        dtAdd = .Items(i).SubItems(15).Text
                        sSQLString = sSQLString & "?,"
                        InsCmd.Parameters.AddWithValue("@cADATETIME", Format(dtAdd, "MM/dd/yyyy HH:mm"))
                        sSQLString = sSQLString & "?,"
                        InsCmd.Parameters.AddWithValue("@cLUPDBY", .Items(i).SubItems(14).Text)

                        dtUpd = .Items(i).SubItems(16).Text
                        sSQLString = sSQLString & "?)"
                        InsCmd.Parameters.AddWithValue("@cLDATETIME", Format(dtUpd, "MM/dd/yyyy HH:mm"))

                        InsCmd.CommandText = sSQLString
                        InsCmd.Connection = myParent.myOleConnection
                        ' The CommandText and parameters are replaced for each row while the
                        ' transaction from before the loop stays attached.
                        InsCmd.ExecuteScalar()

                    End With 'lviewDiscounts
                Next
                ' Setting trn to Nothing after the commit stops the Catch block from calling
                ' Rollback on an already committed transaction if a later step throws.
                trn.Commit()
                trn = Nothing
                cMsgBoxOK("Ok", "The Discounts for this Customer have been Saved.", "Save Complete", False, False)
                'check for any discounts to be copied to other addresses
                If lviewDiscounts.Items.Count > 0 Then
                    pCopyDiscs.Visible = True
                Else
                    pCopyDiscs.Visible = False
                End If

            Catch oerr As Exception
                ' Rolling back restores the rows removed by the DELETE, and the copy panel is
                ' hidden.
                If trn IsNot Nothing Then trn.Rollback()
                cMsgBoxOK("Ok", "Error Saving the Customer Discounts.", "Error", False, False)
                pCopyDiscs.Visible = False
            End Try

        End If


    End Sub 'btnSaveDisc_Click
#End Region
    Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown
        ' The order-type combo is refilled each time its list opens.
        PopOrdType(cboxOrdType)
    End Sub

    Private Sub cboxOrdType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress
        ' Typed characters are discarded, so the combo's text can't be changed by typing.
        e.Handled = True
    End Sub

    Private Sub lviewMoreAddresses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewMoreAddresses.SelectedIndexChanged
        'get the customer ship to address info
        If lviewMoreAddresses.SelectedItems.Count > 0 Then
            ' The first column of the selected address row is converted to Long and passed to
            ' GetNextAddress. The code runs only when a row is selected.
            GetNextAddress(CLng(lviewMoreAddresses.SelectedItems(0).SubItems(0).Text))
        End If

    End Sub

End Class 'Public Class frmCustomers : Inherits System.Windows.Forms.Form
