Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI

Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

    ' Declare an array of Order Types

    ' Declare an array of Product Types

    ' Declare an array of ranges

    ' Declare the mother form

    ' Declare Booleans to determine whenever the
    ' dropdowns change via Code and not user


    Private Sub PopCustDiscs()

        ' This Procedure populates the Discount List View,
        ' as well as the Exclusions List View - hidden

        ' Declare a Loop Counter
        Dim K As Short

        Dim rs As New ADODB.Recordset
        Dim rsTemp As New ADODB.Recordset
        Dim strSQL As String
        Dim lOrdtype As Long
        Dim lProdType As Long

        ' First lets set some variables
        lOrdtype = 0
        lProdType = 0

        Try

            ' First, get the data
            strSQL = "SELECT * FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID='" & lblSYSID.Text & "'"
            rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' Clear the List View
            lviewDiscounts.Items.Clear()
            ' Clear the Exclusions List View - serving as data store.
            lviewExclusions.Items.Clear()

            If rs.RecordCount > 0 Then

                ' Make Copy Discounts Panel Visible
                pCopyDiscs.Visible = True

                ' Populate
                rs.MoveFirst()

                Dim lvItemDiscounts As ListViewItem
                Dim dDisc As Double

                For K = 1 To rs.RecordCount

                    dDisc = rs.Fields("cDISCOUNT").Value
                    lvItemDiscounts = New ListViewItem(dDisc)

                    ' Prep Start Date
                    If rs.Fields("cDISCOUNTSTARTDATE").Value Is System.DBNull.Value Then
                        lvItemDiscounts.SubItems.Add("")
                        lvItemDiscounts.SubItems.Add("")
                    Else
                        lvItemDiscounts.SubItems.Add("YES")
                        lvItemDiscounts.SubItems.Add(rs.Fields("cDISCOUNTSTARTDATE").Value)
                    End If

                    'Prep End Date
                    If rs.Fields("cDISCOUNTENDDATE").Value Is System.DBNull.Value Then
                        lvItemDiscounts.SubItems.Add("")
                    Else
                        lvItemDiscounts.SubItems.Add(rs.Fields("cDISCOUNTENDDATE").Value)
                    End If

                    'Prep Order Type
                    If s3GBCode.FixNullInt(rs.Fields("cORDTYPE").Value) = 0 Then
                        lvItemDiscounts.SubItems.Add("")
                        lvItemDiscounts.SubItems.Add("")
                        lvItemDiscounts.SubItems.Add("")
                    Else
                        lvItemDiscounts.SubItems.Add("YES")
                        strSQL = "SELECT * FROM s3ORDERTYPELEVEL2 " & _
                                 "WHERE SYSID=" & rs.Fields("cORDTYPE").Value.ToString()
                        rsTemp.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If rsTemp.RecordCount > 0 Then
                            lvItemDiscounts.SubItems.Add(rsTemp.Fields("lDESC").Value)
                            lvItemDiscounts.SubItems.Add(rs.Fields("cORDTYPE").Value)
                        Else
                            lvItemDiscounts.SubItems.Add("")
                            lvItemDiscounts.SubItems.Add("")
                        End If
                        rsTemp.Close()
                    End If
                    lOrdtype = s3GBCode.FixNullInt(rs.Fields("cPRODTYPE").Value)

                    'Prep product type
                    If lOrdtype = 0 Then
                        lvItemDiscounts.SubItems.Add("")
                        lvItemDiscounts.SubItems.Add("")
                        lvItemDiscounts.SubItems.Add("")
                    Else
                        lvItemDiscounts.SubItems.Add("YES")
                        strSQL = "SELECT * FROM s3STOCKTYPES " & _
                                 "WHERE SYSID=" & rs.Fields("cPRODTYPE").Value.ToString()
                        rsTemp.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If rsTemp.RecordCount > 0 Then
                            lvItemDiscounts.SubItems.Add(rsTemp.Fields("sTYPECODE").Value)
                            lvItemDiscounts.SubItems.Add(rs.Fields("cPRODTYPE").Value)
                        Else
                            lvItemDiscounts.SubItems.Add("")
                            lvItemDiscounts.SubItems.Add("")
                        End If
                        rsTemp.Close()

                    End If


                    lProdType = s3GBCode.FixNullInt(rs.Fields("cRANGETYPE").Value)

                    ' Prep Range Type
                    If lProdType = 0 Then
                        lvItemDiscounts.SubItems.Add("")
                        lvItemDiscounts.SubItems.Add("")
                        lvItemDiscounts.SubItems.Add("")
                    Else
                        lvItemDiscounts.SubItems.Add("YES")
                        strSQL = "SELECT * FROM s3RANGES " & _
                                 "WHERE SYSID=" & rs.Fields("cRANGETYPE").Value.ToString()
                        rsTemp.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If rsTemp.RecordCount > 0 Then
                            lvItemDiscounts.SubItems.Add(rsTemp.Fields("rRANGENAME").Value)
                            lvItemDiscounts.SubItems.Add(rs.Fields("cRANGETYPE").Value)
                        Else
                            lvItemDiscounts.SubItems.Add("")
                            lvItemDiscounts.SubItems.Add("")
                        End If
                        rsTemp.Close()
                    End If

                    ' Added the Added/LUpd Hidden stuff
                    lvItemDiscounts.SubItems.Add(rs.Fields("cADDEDBY").Value)
                    lvItemDiscounts.SubItems.Add(rs.Fields("cLUPDBY").Value)
                    lvItemDiscounts.SubItems.Add(rs.Fields("cADATETIME").Value)
                    lvItemDiscounts.SubItems.Add(rs.Fields("cLDATETIME").Value)
                    lvItemDiscounts.SubItems.Add(rs.Fields("SYSID").Value)

                    ' Add to the List View
                    lviewDiscounts.Items.AddRange(New ListViewItem() {lvItemDiscounts})

                    ' Bump
                    rs.MoveNext()

                Next

            Else
                ' No discounts
                pCopyDiscs.Visible = False

            End If

            ' Close the recordset
            rs.Close()

        Catch myException As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Retrieving the Customer Discounts.", "Error", False, False)
        End Try

    End Sub

    Private Sub btnUpdateDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDisc.Click

        ' This Sub updates a discount by saving the changes to the database,
        ' and updating the List View to reflect the changes.  A second call
        ' to the PopCustDiscs() is made in order to fully update the List View.

        ' Declare a variable for the Customer Discount
        Dim dDisc As Double

        ' Declare a variable and make it equal to the selected Item's System ID
        ' in the List View.
        Dim strSelectedItemSys As String

        ' Set Strings, a counter, and a long variable for the Exclusions Table ... Insert
        Dim sFldsExc, sValsExc As String
        Dim K As Short
        Dim sSYSID As Long

        ' Check for duplicate price points and Dates for the new item
        If CheckForDiscErrors() = False Then
            If s3GBCode.cMsgBox("Yes", "No", _
                                "Update This Discount To The Customer?", _
                                "Please Confirm", _
                                False, False) = 1 Then

                ' Set the variable up with the data in the textbox
                dDisc = txtDisc.Text

                ' First, initialize the Strings
                sFldsExc = ""
                sValsExc = ""

                ' Detect the chosen Item ID
                strSelectedItemSys = lviewDiscounts.SelectedItems(0).SubItems(17).Text

                ' Save all the Information for the New Discount
                ' 1. Update the Customer Discount
                UpdateData("s3CUSTOMERDISCOUNTS", _
                           "cDISCOUNT", _
                           dDisc.ToString(System.Globalization.CultureInfo.InvariantCulture), _
                           "SYSID=" & strSelectedItemSys)

                ' 2 & 3 The Discount Dates
                If chkboxTimeLimit.Checked Then

                    ' Start Date
                    UpdateData("s3CUSTOMERDISCOUNTS", _
                              "cDISCOUNTSTARTDATE", _
                              "'" & VB.Format(dtpStartDate.Value, "MM/dd/yyyy") & "'", _
                              "SYSID=" & strSelectedItemSys)

                    ' End Date
                    UpdateData("s3CUSTOMERDISCOUNTS", _
                              "cDISCOUNTENDDATE", _
                              "'" & VB.Format(dtpEndDate.Value, "MM/dd/yyyy") & "'", _
                              "SYSID=" & strSelectedItemSys)

                Else

                    ' Start Date
                    UpdateData("s3CUSTOMERDISCOUNTS", _
                              "cDISCOUNTSTARTDATE", _
                              "NULL", _
                              "SYSID=" & strSelectedItemSys)

                    ' End Date
                    UpdateData("s3CUSTOMERDISCOUNTS", _
                              "cDISCOUNTENDDATE", _
                              "NULL", _
                              "SYSID=" & strSelectedItemSys)

                End If

                ' 4. Order Type
                If chkboxOrderType.Checked Then
                    ' Condition for whenever data is changed in the drop down
                    If bOrdTypeChange = True Then
                        UpdateData("s3CUSTOMERDISCOUNTS", _
                                 "cORDTYPE", _
                                arrORDTYPES(cboxOrdType.SelectedIndex).SYSID.ToString, _
                                "SYSID=" & strSelectedItemSys)
                    End If
                Else
                    UpdateData("s3CUSTOMERDISCOUNTS", _
                               "cORDTYPE", _
                               "NULL", _
                               "SYSID=" & strSelectedItemSys)
                End If

                ' 5. Product Type
                If chkboxProdType.Checked Then
                    ' Condition for whenever data is changed in the drop down
                    If bProdTypeChange = True Then
                        UpdateData("s3CUSTOMERDISCOUNTS", _
                                 "cPRODTYPE", _
                                arrPRODTYPES(cboxProdType.SelectedIndex).SYSID.ToString, _
                                "SYSID=" & strSelectedItemSys)
                    End If

                Else
                    UpdateData("s3CUSTOMERDISCOUNTS", _
                               "cPRODTYPE", _
                               "NULL", _
                               "SYSID=" & strSelectedItemSys)
                End If

                ' 6. Range Type
                If chkboxRange.Checked Then
                    ' Condition for whenever data is changed in the drop down
                    If bRangeTypeChange = True Then
                        UpdateData("s3CUSTOMERDISCOUNTS", _
                                 "cRANGETYPE", _
                                arrRANGES(cboxRange.SelectedIndex).SYSID.ToString, _
                                "SYSID=" & strSelectedItemSys)
                    End If
                Else
                    UpdateData("s3CUSTOMERDISCOUNTS", _
                               "cRANGETYPE", _
                               "NULL", _
                               "SYSID=" & strSelectedItemSys)
                End If


                ' 7&8.  Update the User and Date/Time
                UpdateData("s3CUSTOMERDISCOUNTS", _
                           "cLUPDBY", _
                           Str(myDad.UserId), _
                           "SYSID=" & strSelectedItemSys)

                UpdateData("s3CUSTOMERDISCOUNTS", _
                           "cLDATETIME", _
                           "'" & VB.Format(Now, "MM/dd/yyyy HH:mm") & "'", _
                           "SYSID=" & strSelectedItemSys)

                ' Get the Exclusions if required
                If chkboxExclude.Checked = True Then

                    DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", _
                            "cDISCSYSID=" & strSelectedItemSys)

                    K = 0
                    sFldsExc = "SYSID,cCUSTID,cDISCSYSID,cPRODTYPE"
                    For K = 0 To lviewProdTypes.Items.Count - 1

                        ' See if checked, and SAVE !!!
                        If lviewProdTypes.Items(K).Checked = True Then

                            ' Get the System ID for the new record
                            sSYSID = s3GBCode.GetNewSeed(myDad)

                            ' Save all the Information for the New Discount Exclusions
                            sValsExc = sSYSID.ToString & ","
                            sValsExc += lblSYSID.Text & ","
                            sValsExc += strSelectedItemSys & ","
                            sValsExc += lviewProdTypes.Items(K).SubItems(2).Text
                            SaveData("s3CUSTOMERDISCOUNTSEXCLUSIONS", sFldsExc, sValsExc)

                        End If

                    Next

                Else

                    ' Else.  If they don't check anything - erase all exclusions.
                    ' if they're re-checking from a created discount with a bunch
                    ' of exclusions
                    DelData("s3CUSTOMERDISCOUNTSEXCLUSIONS", _
                           "cDISCSYSID=" & strSelectedItemSys)

                End If

                ' Now Re-initialize the Booleans
                bOrdTypeChange = False
                bProdTypeChange = False
                bRangeTypeChange = False

                ' Reset the Discount Controls
                ResetDisc()

                ' Refresh the Discount List View
                PopCustDiscs()

                ' No reason for the button be enabled as no changes were made
                btnUpdateDisc.Enabled = False

            End If ' No changes to be made

        End If ' whenever Duplicate dates are found

    End Sub

    Private Sub btnSaveDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDisc.Click

        ' This button saves the discounts as they're originally 
        ' constructed within the list view.
        ' First, explicitly delete any previous records for this customer and then
        ' add all the records from the list view.

        ' Declare a counter
        Dim K As Short

        Dim strSQL As String
        Dim cmdCustDisc As New System.Data.OleDb.OleDbCommand
        Dim dtAddDate, dtLUpdDate As Date
        Dim dtStartDate, dtEndDate As Date


        Dim lSYSID As Long
        Dim trans As OleDbTransaction = Nothing

        With myDad

            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Save the Discount Changes?", _
                                "Confirm Discount Save", False, False) = 1 Then

                Try

                    ' Delete any previous records
                    strSQL = "DELETE FROM s3CUSTOMERDISCOUNTS " & _
                             "WHERE cCUSTID=?"
                    cmdCustDisc.CommandText = strSQL
                    cmdCustDisc.Connection = .myOleConnection
                    trans = .myOleConnection.BeginTransaction()
                    cmdCustDisc.Transaction = trans
                    cmdCustDisc.Parameters.Clear()
                    cmdCustDisc.Parameters.AddWithValue("?", lblSYSID.Text)
                    cmdCustDisc.ExecuteScalar()

                    For K = 0 To lviewDiscounts.Items.Count - 1

                        ' Every row keeps the SYSID held in column 17, so its exclusions stay linked.
                        lSYSID = CLng(lviewDiscounts.Items(K).SubItems(17).Text)

                        ' Build the insert statement
                        With lviewDiscounts

                            ' Start building the Insert statement
                            If .Items(K).SubItems(1).Text = "YES" Then
                                strSQL = "INSERT INTO s3CUSTOMERDISCOUNTS " & _
                                         "(SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE," & _
                                         "cDISCOUNTENDDATE,"
                                strSQL += "cORDTYPE,cPRODTYPE,cRANGETYPE," & _
                                          "cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                            Else
                                strSQL = "INSERT INTO s3CUSTOMERDISCOUNTS " & _
                                         "(SYSID,cCUSTID,cDISCOUNT,cDISCOUNTSTARTDATE," & _
                                         "cDISCOUNTENDDATE,"
                                strSQL += "cORDTYPE,cPRODTYPE,cRANGETYPE," & _
                                          "cADDEDBY,cADATETIME,cLUPDBY,cLDATETIME)"
                            End If
                            strSQL += " VALUES (?,?,?"
                            cmdCustDisc.Parameters.Clear()
                            cmdCustDisc.Parameters.AddWithValue("?", lSYSID)
                            cmdCustDisc.Parameters.AddWithValue("?", lblSYSID.Text)
                            cmdCustDisc.Parameters.AddWithValue("?", CDbl(.Items(K).SubItems(0).Text))

                            ' Add The Start Date
                            If Not .Items(K).SubItems(2).Text = "" Then
                                dtStartDate = CDate(.Items(K).SubItems(2).Text)
                                strSQL += ",?"
                                cmdCustDisc.Parameters.AddWithValue("?", VB.Format(dtStartDate, "MM/dd/yyyy"))
                            Else
                                strSQL += ",?"
                                cmdCustDisc.Parameters.AddWithValue("?", DBNull.Value)
                            End If

                            ' Add the End Date
                            If Not .Items(K).SubItems(3).Text = "" Then
                                dtEndDate = CDate(.Items(K).SubItems(3).Text)
                                strSQL += ",?"
                                cmdCustDisc.Parameters.AddWithValue("?", VB.Format(dtEndDate, "MM/dd/yyyy"))
                            Else
                                strSQL += ",?"
                                cmdCustDisc.Parameters.AddWithValue("?", DBNull.Value)
                            End If

                            ' Add Order Type
                            strSQL += ",?"
                            If .Items(K).SubItems(4).Text = "YES" Then
                                cmdCustDisc.Parameters.AddWithValue("?", .Items(K).SubItems(6).Text)
                            Else
                                cmdCustDisc.Parameters.AddWithValue("?", "")
                            End If

                            ' Add Product Type
                            strSQL += ",?"
                            If .Items(K).SubItems(7).Text = "YES" Then
                                cmdCustDisc.Parameters.AddWithValue("?", .Items(K).SubItems(9).Text)
                            Else
                                cmdCustDisc.Parameters.AddWithValue("?", "")
                            End If

                            ' Add range Type
                            strSQL += ",?"
                            If .Items(K).SubItems(10).Text = "YES" Then
                                cmdCustDisc.Parameters.AddWithValue("?", .Items(K).SubItems(12).Text)
                            Else
                                cmdCustDisc.Parameters.AddWithValue("?", "")
                            End If

                            ' Add the  Data for the Added/LUpd Hidden stuff
                            ' Added By
                            strSQL += ",?"
                            cmdCustDisc.Parameters.AddWithValue("?", .Items(K).SubItems(13).Text)

                            ' Add Add Date/Time
                            dtAddDate = CDate(.Items(K).SubItems(15).Text)
                            strSQL += ",?"
                            cmdCustDisc.Parameters.AddWithValue("?", VB.Format(dtAddDate, "MM/dd/yyyy HH:mm"))

                            ' Last Updatedd by
                            strSQL += ",?"
                            cmdCustDisc.Parameters.AddWithValue("?", .Items(K).SubItems(14).Text)

                            ' Last Update Date/Time
                            dtLUpdDate = CDate(.Items(K).SubItems(16).Text)
                            strSQL += ",?)"
                            cmdCustDisc.Parameters.AddWithValue("?", VB.Format(dtLUpdDate, "MM/dd/yyyy HH:mm"))

                            ' Ok, should be able to save it for this one
                            cmdCustDisc.CommandText = strSQL
                            cmdCustDisc.Connection = myDad.myOleConnection
                            cmdCustDisc.ExecuteScalar()

                        End With

                    Next K

                    trans.Commit()
                    trans = Nothing

                    ' Tell everyone that the saves went OK
                    s3GBCode.cMsgBoxOK("Ok", _
                                       "The Discounts for this Customer have been Saved.", _
                                       "Save Complete", _
                                       False, _
                                       False)
                    If lviewDiscounts.Items.Count > 0 Then
                        pCopyDiscs.Visible = True
                    Else
                        pCopyDiscs.Visible = False
                    End If

                Catch myException As Exception
                    If trans IsNot Nothing Then trans.Rollback()
                    s3GBCode.cMsgBoxOK("Ok", _
                                       "Error Saving the Customer Discounts.", _
                                       "Error", _
                                       False, _
                                       False)
                    pCopyDiscs.Visible = False
                End Try

            End If

        End With ' mydad

    End Sub


    Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown

        ' Populate the Dropdown
        PopOrdType(cboxOrdType)

    End Sub

    Private Sub cboxOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress

        ' Don't let em type in the Box
        e.Handled = True


    End Sub

    Private Sub lviewMoreAddresses_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewMoreAddresses.SelectedIndexChanged


        ' This handles an issue when trying to view Customers in a
        ' data set that doesn't contain all customers.  If someone
        ' tries to reposition a customer that is outside of the 
        ' visible dataset, it brings the additional up for modification.

        ' Check that they have clicked an item - or generated an item
        If lviewMoreAddresses.SelectedItems.Count > 0 Then

            ' First get more Info
            GetNextAddress(CLng(lviewMoreAddresses.SelectedItems(0).SubItems(0).Text))

        End If

    End Sub

End Class
