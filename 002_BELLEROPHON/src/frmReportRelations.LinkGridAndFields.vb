' Manages the links between report tables and the friendly report fields built on them, all
' through the OleDb connection held by myDad. A link is stored as two agREPORTLINKS rows whose
' iLINKID each hold the other's key, so queries join the table to itself to read both ends at
' once. Saving a link checks both directions for a duplicate before inserting the pair; removing
' one first walks and deletes the field detail rows chained through it, then deletes both rows.
' Adding or removing a field reloads the grid with PopFields and then asks myMum to refresh its
' field list. PopAddLinks fills the Add Link grid from the links in gridviewFieldLinks and the
' focused field's table.
Option Explicit On 

Imports System.Data.OleDb
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors.Controls
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmReportRelations
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declares"


#End Region

#Region "Link grid"


    Private Sub bttnSaveLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSaveLink.Click
        ' Nothing happens when either field is unchosen, so no message is shown for that case.
        If comboField1.EditValue IsNot Nothing And comboField2.EditValue IsNot Nothing Then
            Try
                Dim rsCheck As Object
                ' The self-join pairs each link row with its partner, and the two bracketed groups
                ' test both orders, so Orders.CustID to Customers.ID matches a pair saved as
                ' Customers.ID to Orders.CustID. The select-all flags must match as well, so the
                ' same columns with different flags count as a new link.
                myExecString = "SELECT agREPORTLINKS.SYSREPORTLINKS AS [Link ID] FROM  agREPORTLINKS LEFT OUTER JOIN agREPORTLINKS AS agREPORTLINKS_1 ON agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS " & _
                "WHERE (agREPORTLINKS.sTABLE=? AND agREPORTLINKS.sACTFIELD=? AND " & _
                "agREPORTLINKS_1.sTABLE=? AND agREPORTLINKS_1.sACTFIELD=? " & _
                "AND agREPORTLINKS.bSELECTALL=? AND agREPORTLINKS_1.bSELECTALL=?) " & _
                " OR (agREPORTLINKS.sTABLE=? AND agREPORTLINKS.sACTFIELD=? AND " & _
                "agREPORTLINKS_1.sTABLE=? AND agREPORTLINKS_1.sACTFIELD=? " & _
                "AND agREPORTLINKS.bSELECTALL=? AND agREPORTLINKS_1.bSELECTALL=?)"


                Dim cmdCheck As New OleDbCommand(myExecString, myDad.myOleConnection)
                ' OleDb binds the twelve ? markers by position. The first six give side 1 then
                ' side 2, and the last six give the same values with the sides swapped. Each
                ' checkbox flag is sent as the text of Boolean.ToString.
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboTable1.EditValue))
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboField1.EditValue))
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboTable2.EditValue))
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboField2.EditValue))
                cmdCheck.Parameters.AddWithValue("?", chkTable1.Checked.ToString)
                cmdCheck.Parameters.AddWithValue("?", chkTable2.Checked.ToString)
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboTable2.EditValue))
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboField2.EditValue))
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboTable1.EditValue))
                cmdCheck.Parameters.AddWithValue("?", Convert.ToString(comboField1.EditValue))
                cmdCheck.Parameters.AddWithValue("?", chkTable2.Checked.ToString)
                cmdCheck.Parameters.AddWithValue("?", chkTable1.Checked.ToString)

                ' ExecuteScalar returns Nothing when no row matches, and otherwise the first
                ' matching Link ID.
                rsCheck = cmdCheck.ExecuteScalar
                If rsCheck Is Nothing Then ' Then link doesn't yet exist
                    Dim lgSeed1 As Long
                    Dim lgSeed2 As Long
                    ' Two keys are taken up front so that each row can point to the other. With
                    ' seeds 101 and 102, row 101 holds side 1 with iLINKID 102, and row 102 holds
                    ' side 2 with iLINKID 101.
                    lgSeed1 = GetNewSeed(myDad)
                    lgSeed2 = GetNewSeed(myDad)

                    myExecString = "INSERT INTO agREPORTLINKS (SYSREPORTLINKS, iLINKID, " & _
                    "sTABLE, sACTFIELD, bSELECTALL) VALUES (" & lgSeed1.ToString & "," & lgSeed2.ToString & ",?,?,?)"
                    Dim cmdLink1 As New OleDbCommand(myExecString, myDad.myOleConnection)
                    cmdLink1.Parameters.AddWithValue("?", Convert.ToString(comboTable1.EditValue))
                    cmdLink1.Parameters.AddWithValue("?", Convert.ToString(comboField1.EditValue))
                    cmdLink1.Parameters.AddWithValue("?", chkTable1.Checked.ToString)

                    cmdLink1.ExecuteNonQuery()

                    myExecString = "INSERT INTO agREPORTLINKS (SYSREPORTLINKS, iLINKID, " & _
                    "sTABLE, sACTFIELD, bSELECTALL) VALUES (" & lgSeed2.ToString & "," & lgSeed1.ToString & ",?,?,?)"
                    Dim cmdLink2 As New OleDbCommand(myExecString, myDad.myOleConnection)
                    cmdLink2.Parameters.AddWithValue("?", Convert.ToString(comboTable2.EditValue))
                    cmdLink2.Parameters.AddWithValue("?", Convert.ToString(comboField2.EditValue))
                    cmdLink2.Parameters.AddWithValue("?", chkTable2.Checked.ToString)

                    cmdLink2.ExecuteNonQuery()

                    ' These steps restore the same panel layout that bttnCancelLink_Click sets,
                    ' and only after both inserts have succeeded.
                    pnlSaveLink.Visible = False
                    pnlAddLink.Visible = True
                    pnlRemoveLink.Visible = True
                    pnlLink.Width = 111

                    ' The link grid is reloaded so that the new pair appears with its Link ID.
                    PopLinks()
                Else
                    cMsgBoxOK("OK", "Link already exists", "Error", False, False)
                End If


            Catch ex As Exception
                cMsgBoxOK("OK", "There was an error saving the link", "Error", False, False)
            End Try
        End If

    End Sub

    Private Sub comboTable1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTable1.SelectedValueChanged
        If comboTable1.SelectedIndex >= 0 Then
            ' The checkbox caption follows the chosen table, and the field list is refilled for
            ' that table. A SelectedIndex of -1, with nothing chosen, is skipped.
            chkTable1.Text = "Select All From " & comboTable1.EditValue
            PopFieldsFromTable(comboTable1.EditValue, comboField1)
        End If

    End Sub

    Private Sub comboTable2_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTable2.SelectedValueChanged
        If comboTable2.SelectedIndex >= 0 Then
            chkTable2.Text = "Select All From " & comboTable2.EditValue
            PopFieldsFromTable(comboTable2.EditValue, comboField2)
        End If
    End Sub

    Private Sub bttnCancelLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancelLink.Click
        pnlSaveLink.Visible = False
        pnlAddLink.Visible = True
        pnlRemoveLink.Visible = True
        pnlLink.Width = 111
    End Sub

    Private Sub bttnRemoveLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveLink.Click
        ' A negative handle means no data row is focused, so nothing is asked or removed.
        If gridviewLinks.FocusedRowHandle >= 0 Then
            If cMsgBox("Yes", "No", "Remove the selected link?", "Remove Link", False, False) = 1 Then
                Try
                    Dim DataR As DataRow
                    Dim lgLinkID As Long
                    DataR = gridviewLinks.GetDataRow(gridviewLinks.FocusedRowHandle)
                    ' Either key of the pair identifies the link, because the later queries match
                    ' it both as SYSREPORTLINKS and as iLINKID.
                    lgLinkID = DataR("Link ID")

                    ' Each field detail on either side of the link, with the table at its far end,
                    ' where the rest of that field's chain goes on.
                    mySQLString = "SELECT agREPORTFIELDSDET.SYSREPORTFIELDSDET, agREPORTFIELDSDET.SYSREPORTFIELDS, agREPORTLINKS_1.sTABLE AS TABLE2 " & _
                        "FROM agREPORTFIELDSDET INNER JOIN agREPORTLINKS ON agREPORTFIELDSDET.SYSREPORTLINKS = agREPORTLINKS.SYSREPORTLINKS " & _
                        "INNER JOIN agREPORTLINKS AS agREPORTLINKS_1 ON agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS " & _
                        "WHERE agREPORTLINKS.SYSREPORTLINKS=? OR agREPORTLINKS.iLINKID=?"
                    Dim myCmd As New OleDbCommand(mySQLString, myDad.myOleConnection)
                    myCmd.CommandType = CommandType.Text
                    ' The same key is bound twice, so details hanging from either half of the pair
                    ' are found.
                    myCmd.Parameters.AddWithValue("?", lgLinkID)
                    myCmd.Parameters.AddWithValue("?", lgLinkID)

                    Dim myRead1 As OleDbDataReader = myCmd.ExecuteReader()
                    ' lngdeleteids collects the WHERE clause of one DELETE for each detail row
                    ' found. It starts with that detail's own key, and the walk below adds the
                    ' keys further along the chain.
                    Dim lngdeleteids As String = ""
                    Dim tblSELECTDIST As String = ""
                    Dim bln As Boolean = True
                    Dim strTable As String = DataR("Table 1")
                    ' For each detail, the walk goes outward from the far table. Take a field
                    ' chained Orders to Customers to Regions, with the Orders to Customers link
                    ' removed. The walk starts at Customers, finds the Customers to Regions detail
                    ' and adds its key, then moves to Regions. There it finds nothing, so it
                    ' stops, and both details are deleted together.
                    While myRead1.Read()
                        lngdeleteids = " WHERE SYSREPORTFIELDSDET=" & myRead1("SYSREPORTFIELDSDET").ToString
                        bln = True
                        strTable = myRead1("TABLE2")
                        ' The list of walked tables is fresh for each detail, so a table seen
                        ' under one detail does not end another detail's walk.
                        Dim lstWalked As New List(Of String)
                        While bln
                            bln = False
                            lstWalked.Add(strTable)
                            ' The query selects this field's details whose link starts at the
                            ' current table, and returns the table at the other end as TABLE2.
                            tblSELECTDIST = "SELECT SYSREPORTFIELDSDET, agREPORTLINKS_1.sTABLE AS TABLE2 " & _
                                "FROM agREPORTLINKS INNER JOIN " & _
                                "agREPORTLINKS AS agREPORTLINKS_1 ON agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS LEFT OUTER JOIN " & _
                                "agREPORTFIELDSDET INNER JOIN agREPORTFIELDS ON agREPORTFIELDSDET.SYSREPORTFIELDS = agREPORTFIELDS.SYSREPORTFIELDS ON agREPORTLINKS.SYSREPORTLINKS = " & _
                                "agREPORTFIELDSDET.SYSREPORTLINKS " & _
                                "WHERE agREPORTFIELDS.SYSREPORTFIELDS = " & myRead1("SYSREPORTFIELDS").ToString & _
                                " AND agREPORTLINKS.sTABLE='" & strTable & "'"

                            Dim myCmd2 As New OleDbCommand(tblSELECTDIST, myDad.myOleConnection)
                            myCmd.CommandType = CommandType.Text

                            Dim myRead2 As OleDbDataReader = myCmd2.ExecuteReader()

                            ' When several rows come back, every key is added, but strTable keeps
                            ' the far table of the last row read, so only that branch is followed
                            ' on the next pass.
                            While myRead2.Read()
                                bln = True
                                strTable = myRead2("TABLE2")
                                If lngdeleteids = "" Then
                                    lngdeleteids = " WHERE SYSREPORTFIELDSDET=" & myRead2("SYSREPORTFIELDSDET").ToString
                                Else
                                    lngdeleteids &= " OR SYSREPORTFIELDSDET=" & myRead2("SYSREPORTFIELDSDET").ToString
                                End If
                            End While
                            ' The inner reader is closed before the next pass opens a new one on
                            ' the same connection.
                            myRead2.Close()
                            ' A chain that leads back to a table already walked ends there.
                            If lstWalked.Contains(strTable) Then bln = False
                        End While

                        If lngdeleteids <> "" Then
                            ' All keys gathered for this detail are removed in one statement
                            ' joined with OR.
                            myExecString = "DELETE FROM agREPORTFIELDSDET " & lngdeleteids
                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection

                            myExec.ExecuteNonQuery()
                        End If

                    End While
                    myRead1.Close()

                    ' Matching the key as SYSREPORTLINKS or as iLINKID removes both halves. For
                    ' key 101, this deletes row 101 and also row 102, whose iLINKID is 101.
                    myExecString = "DELETE FROM agREPORTLINKS WHERE" & _
                    " SYSREPORTLINKS=" & lgLinkID.ToString & " OR iLINKID=" & lgLinkID.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection

                    myExec.ExecuteNonQuery()

                    ' The grid's row is removed from myLinkTable in memory and not reloaded from
                    ' the database.
                    myLinkTable.Rows.Remove(DataR)
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error removing the link", "Error", False, False)
                End Try
            End If
        End If
    End Sub

#End Region

#Region "Fields"

    Private Sub gridviewFields_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewFields.FocusedRowChanged
        ' Negative handles are skipped. A data row reloads both its link list and its parameter
        ' list, keyed by SYSREPORTFIELDS.
        If e.FocusedRowHandle >= 0 Then
            PopLinksFromField(gridviewFields.GetDataRow(e.FocusedRowHandle)("SYSREPORTFIELDS"))

            PopParametersForField(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS"))
        End If
    End Sub

    Private Sub AddField()
        Try
            Dim objResult As Object
            Dim lgAddID As Long

            ' A friendly name, a table and a column must all be chosen. If any is missing, the
            ' method returns without a message.
            If txtFrName.EditValue <> "" And comboFieldTable.SelectedIndex >= 0 And comboFieldField.SelectedIndex >= 0 Then
                myExecString = "SELECT SYSREPORTFIELDS FROM agREPORTFIELDS WHERE sFRFIELD=?"
                Dim cmdFind As New OleDbCommand(myExecString, myDad.myOleConnection)
                ' Friendly names are unique across agREPORTFIELDS, so an existing row with this
                ' name blocks the insert.
                cmdFind.Parameters.AddWithValue("?", Convert.ToString(txtFrName.EditValue))

                objResult = cmdFind.ExecuteScalar

                If objResult Is Nothing Then
                    lgAddID = GetNewSeed(myDad)
                    myExecString = "INSERT INTO agREPORTFIELDS (SYSREPORTFIELDS, sFRFIELD, sTABLE, sACTFIELD) VALUES (" & lgAddID.ToString & ",?,?,?)"
                    Dim cmdAdd As New OleDbCommand(myExecString, myDad.myOleConnection)
                    cmdAdd.Parameters.AddWithValue("?", Convert.ToString(txtFrName.EditValue))
                    cmdAdd.Parameters.AddWithValue("?", Convert.ToString(comboFieldTable.EditValue))
                    cmdAdd.Parameters.AddWithValue("?", Convert.ToString(comboFieldField.EditValue))

                    cmdAdd.ExecuteNonQuery()

                    ' After PopFields reloads the grid, focus moves to its last row. txtFrName is
                    ' cleared only on success, so on a duplicate the typed name stays for editing.
                    PopFields()

                    gridviewFields.FocusedRowHandle = gridviewFields.RowCount - 1
                    txtFrName.EditValue = ""
                Else
                    cMsgBoxOK("OK", "Friendly field name already exists", "Error", False, False)
                End If
            End If
        Catch
            cMsgBoxOK("OK", "There was an error adding the field", "Error", False, False)
        End Try
    End Sub

    Private Sub bttnAddField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddField.Click
        AddField()

        ' The parent list is refreshed whether or not AddField added anything.
        myMum.RefreshFieldList()
    End Sub

    Private Sub comboFieldTable_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboFieldTable.SelectedValueChanged
        If comboFieldTable.SelectedIndex >= 0 Then
            PopFieldsFromTable(comboFieldTable.EditValue, comboFieldField)
        End If
    End Sub

    Private Sub txtFrName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFrName.KeyUp
        ' Pressing Enter in the name box does the same as bttnAddField.
        If e.KeyCode = Keys.Enter Then
            AddField()

            myMum.RefreshFieldList()
        End If
    End Sub


    Private Sub bttnRemoveField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveField.Click
        If gridviewFields.FocusedRowHandle >= 0 Then
            If cMsgBox("Yes", "No", "Remove selected report field?", "Remove Field", False, False) = 1 Then
                Try
                    ' Removal runs as separate statements with no transaction: detail links, the
                    ' field row, totals, selections with their details, and then the clearing of
                    ' formula and operation references.
                    myExecString = "DELETE FROM agREPORTFIELDSDET WHERE SYSREPORTFIELDS=" & gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS").ToString

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection

                    myExec.ExecuteNonQuery()

                    myExecString = "DELETE FROM agREPORTFIELDS WHERE SYSREPORTFIELDS=" & gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS").ToString

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection

                    myExec.ExecuteNonQuery()

                    myExecString = "DELETE FROM agREPORTTOTALS WHERE SYSREPORTFIELDS=" & gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS").ToString

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection

                    myExec.ExecuteNonQuery()

                    ' This lookup uses the ADODB connection myDad.myConnection, not the OleDb one.
                    ' A keyset cursor is used so that RecordCount gives a real count.
                    Dim rsResult As New ADODB.Recordset

                    ' Selections are matched on the friendly name, the column and the table
                    ' together, all read from the focused row.
                    mySQLString = "SELECT SYSREPORTSELECTION FROM agREPORTSELECTION WHERE sFIELDFRNAME='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD").ToString) & "' AND sFIELDACTNAME='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sACTFIELD").ToString) & "' AND sFIELDTABLE='" & CheckString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sTABLE").ToString) & "'"
                    rsResult.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                    If rsResult.RecordCount > 0 Then
                        rsResult.MoveFirst()

                        Do While Not rsResult.EOF
                            ' Each selection's detail rows are deleted before the selection row
                            ' itself.
                            myExecString = "DELETE FROM agREPORTSELECTIONDET WHERE SYSREPORTSELECTION=" & rsResult.Fields("SYSREPORTSELECTION").Value.ToString

                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection

                            myExec.ExecuteNonQuery()


                            myExecString = "DELETE FROM agREPORTSELECTION WHERE SYSREPORTSELECTION=" & rsResult.Fields("SYSREPORTSELECTION").Value.ToString

                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection

                            myExec.ExecuteNonQuery()

                            rsResult.MoveNext()
                        Loop
                    End If

                    rsResult.Close()

                    ' Formulae that point to this field are not deleted. The three name columns
                    ' are set to the literal text 'NULL' and sIFVALUE to an empty string, and a
                    ' match needs all three of column, table and friendly name.
                    myExecString = "UPDATE agREPORTFORMULAE SET sIFVALUE='', sIFFIELDNAME='NULL', sIFFIELDTABLE='NULL', sIFFIELDFRNAME='NULL' WHERE sIFFIELDNAME=? AND sIFFIELDTABLE=? AND sIFFIELDFRNAME=?"

                    Dim cmdFormulae As New OleDbCommand(myExecString, myDad.myOleConnection)
                    cmdFormulae.Parameters.AddWithValue("?", gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sACTFIELD").ToString)
                    cmdFormulae.Parameters.AddWithValue("?", gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sTABLE").ToString)
                    cmdFormulae.Parameters.AddWithValue("?", gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD").ToString)

                    cmdFormulae.ExecuteNonQuery()


                    ' Operations are cleared the same way, with iNUMBER set to 0.
                    myExecString = "UPDATE agREPORTOPERATIONS SET iNUMBER=0, sFIELDNAME='NULL', sFIELDTABLE='NULL', sFIELDFRNAME='NULL' WHERE sFIELDNAME=? AND sFIELDTABLE=? AND sFIELDFRNAME=?"

                    Dim cmdOperations As New OleDbCommand(myExecString, myDad.myOleConnection)
                    cmdOperations.Parameters.AddWithValue("?", gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sACTFIELD").ToString)
                    cmdOperations.Parameters.AddWithValue("?", gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sTABLE").ToString)
                    cmdOperations.Parameters.AddWithValue("?", gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD").ToString)

                    cmdOperations.ExecuteNonQuery()

                    ' This call must come before PopFields, because every argument is read from
                    ' the focused grid row, and the reload replaces the grid's data.
                    myMum.UpdateDeletedField(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("SYSREPORTFIELDS").ToString, gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sFRFIELD").ToString, gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sACTFIELD").ToString, gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sTABLE").ToString)

                    PopFields()

                    myMum.RefreshFieldList()
                    ' The parent refreshes both its field list and its report, since the removed
                    ' field may have appeared in either.
                    myMum.RefreshReport()
                Catch
                    cMsgBoxOK("OK", "There was an error removing the field", "Error", False, False)
                End Try
            End If
        End If
    End Sub

#End Region

#Region "Procedure Routines"

    ''' <summary>
    ''' Builds one ? marker for each row in gridviewFieldLinks plus one for the focused field's own
    ''' table, so the grid lists links whose Table 1 end is a table the field already reaches. Each
    ''' pair is stored in both directions, so each link can show in either orientation.
    ''' </summary>
    Private Sub PopAddLinks()
        Try
            Dim mySQLString As String = ""
            Dim lstTables As New List(Of String)

            myAddLinkTable = New DataTable("Add Link")

            Dim lngLoop As Integer
            For lngLoop = 0 To gridviewFieldLinks.RowCount - 1
                Dim DataR As DataRow
                DataR = gridviewFieldLinks.GetDataRow(lngLoop)
                If lngLoop = 0 Then
                    ' The first row opens the WHERE clause, and each later row adds an OR.
                    mySQLString = " WHERE agREPORTLINKS_1.sTABLE=? "
                Else
                    mySQLString &= " OR agREPORTLINKS_1.sTABLE=? "
                End If
                lstTables.Add(DataR("Table 2").ToString)
            Next
            If mySQLString <> "" Then
                ' The focused field's table is always the last marker. With no rows, it is the
                ' only one, so a field with no links still gets the links that start at its own
                ' table.
                mySQLString &= " OR agREPORTLINKS_1.sTABLE=?"
            Else
                mySQLString = " WHERE agREPORTLINKS_1.sTABLE=?"
            End If
            ' lstTables is filled in the same order as the markers, with the rows' Table 2 values
            ' first and the field's table last. For links to Customers on a field from Orders, the
            ' values are Customers, then Orders.
            lstTables.Add(Convert.ToString(gridviewFields.GetDataRow(gridviewFields.FocusedRowHandle)("sTABLE")))

            mySQLString = "SELECT agREPORTLINKS_1.SYSREPORTLINKS, agREPORTLINKS_1.sTABLE AS [Table 1], " & _
           "agREPORTLINKS_1.sACTFIELD AS [Field 1], agREPORTLINKS.sTABLE AS [Table 2], " & _
           "agREPORTLINKS.sACTFIELD AS [Field 2], agREPORTLINKS_1.bSELECTALL AS [Select All From Table 1], " & _
           "agREPORTLINKS.bSELECTALL AS [Select All From Table 2] " & _
           "FROM  agREPORTLINKS LEFT OUTER JOIN agREPORTLINKS AS agREPORTLINKS_1 ON agREPORTLINKS.iLINKID = agREPORTLINKS_1.SYSREPORTLINKS " & _
           mySQLString


            Dim da As New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            For Each strTable As String In lstTables
                ' The parameters are added in lstTables order, to match the positional ? markers.
                da.SelectCommand.Parameters.AddWithValue("?", strTable)
            Next
            da.Fill(myAddLinkTable)

            gridAddLink.DataSource = myAddLinkTable
            ' The key column is hidden but kept, because bttnAddFieldLink_Click reads
            ' SYSREPORTLINKS from the focused Add Link row.
            gridviewAddLink.Columns("SYSREPORTLINKS").Visible = False
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the 'Add Link' table", "Error", False, False)
        End Try
    End Sub


#End Region

End Class
