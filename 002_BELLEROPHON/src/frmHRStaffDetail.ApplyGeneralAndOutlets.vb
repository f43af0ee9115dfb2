' Saves the staff detail screen to the database and keeps an in-memory list of a staff member's
' sales outlets. When myStaffID is already set, the apply handler compares each box with the
' values cached in myStaffInfo and writes only the changed columns across s3STAFF and
' agHRSTAFFDETAIL. Otherwise it creates a new staff member with rows in s3STAFF, agHRSTAFFDETAIL,
' agHRSTAFFHOURS and optionally agHRSTAFFECONT, then stores the new ID in myStaffID so the next
' apply takes the update path. User text is bound through ExecuteWithValues on the shared myExec
' command, and GetDepartmentID uses its own command to turn a department name into its SYSID. The
' outlet handler only adds rows to myOutletTable and writes nothing to the database.
Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"
#End Region

#Region "Controls"
#End Region

#Region "Buttons"
#Region "General"
    ''' <summary>
    ''' Runs in one of two modes chosen by myStaffID: update an existing staff member column by
    ''' column, or insert a new one. LoadForm is called after every click, including after a
    ''' validation message or a caught error.
    ''' </summary>
    Private Sub bttnApplyGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnApplyGeneral.Click
        'Applies changes made to details
        If Not myStaffID Is Nothing Then
            Try
                ' blnChanged only decides whether the success message appears; Audit is called
                ' after the comparisons whether or not anything was written.
                Dim blnChanged As Boolean = False

                ' Each comparison is against myStaffInfo, so a box is written only when its text
                ' differs; changing the title from "Mr" to "Dr" sends one UPDATE for sTITLE and
                ' leaves every other column alone.
                If Not myStaffInfo.Forename = txtForename.Text Then
                    ' Name columns live in s3STAFF keyed by STAFFID, while the HR columns below
                    ' live in agHRSTAFFDETAIL keyed by sSTAFFID, so the key column passed must
                    ' match the table.
                    UpdateTextField("s3STAFF", "FORENAME", txtForename.Text, "STAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Surname = txtSurname.Text Then
                    UpdateTextField("s3STAFF", "SURNAME", txtSurname.Text, "STAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Title = txtTitle.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sTITLE", txtTitle.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Address1 = txtAddress1.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sADDRESS1", txtAddress1.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Address2 = txtAddress2.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sADDRESS2", txtAddress2.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Address3 = txtAddress3.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sADDRESS3", txtAddress3.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Address4 = txtAddress4.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sADDRESS4", txtAddress4.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.PostCode = txtPostcode.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sPOSTCODE", txtPostcode.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                ' Phone numbers are written only when the box holds text, so clearing a phone box
                ' leaves the stored number unchanged instead of blanking it.
                If Not txtHomePhone.Text = "" Then
                    If Not myStaffInfo.HomePhone = txtHomePhone.Text Then
                        UpdateTextField("agHRSTAFFDETAIL", "sHOMEPHONE", txtHomePhone.Text, "sSTAFFID", myStaffID)
                        blnChanged = True
                    End If
                End If
                If Not txtMobilePhone.Text = "" Then
                    If Not myStaffInfo.MobilePhone = txtMobilePhone.Text Then
                        UpdateTextField("agHRSTAFFDETAIL", "sMOBILEPHONE", txtMobilePhone.Text, "sSTAFFID", myStaffID)
                        blnChanged = True
                    End If
                End If
                If Not myStaffInfo.EMail = txtEMail.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sEMAIL", txtEMail.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.EContact = txtEContact.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sECONTACT", txtEContact.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.EAddress1 = txtEAddress1.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sEADDRESS1", txtEAddress1.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.EAddress2 = txtEAddress2.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sEADDRESS2", txtEAddress2.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.EAddress3 = txtEAddress3.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sEADDRESS3", txtEAddress3.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.EAddress4 = txtEAddress4.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sEADDRESS4", txtEAddress4.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.EPostCode = txtEPostcode.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sEPOSTCODE", txtEPostcode.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.ERelationship = txtERelationship.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sERELATIONSHIP", txtERelationship.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Enabled = chkEnabled.Checked Then
                    ' UpdateField takes the value as literal SQL text, so the boolean is wrapped
                    ' in quotes as 'True' or 'False' and the key is built into the WHERE text.
                    UpdateField("s3STAFF", "ENABLED", "'" & chkEnabled.Checked.ToString & "'", "STAFFID='" & myStaffID & "'")
                    'Must look for Staff End Date
                    If Not chkEnabled.Checked = True Then
                        ' Unticking Enabled also stamps dEND with today's date, written month
                        ' first; ticking it again does not clear dEND.
                        UpdateField("agHRSTAFFDETAIL", "dEND", "'" & Format(Now, "MM/dd/yyyy") & "'", "sSTAFFID='" & myStaffID & "'")
                    End If
                    blnChanged = True
                End If
                If Not myStaffInfo.CanSell = chkCanSell.Checked Then
                    UpdateField("s3STAFF", "CANSELL", "'" & chkCanSell.Checked.ToString & "'", "STAFFID='" & myStaffID & "'")
                    blnChanged = True
                End If
                If Not myStaffInfo.NINumber = txtNINumber.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sNINUMBER", txtNINumber.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If

                ' The combo holds the department name, and GetDepartmentID turns it into the SYSID
                ' stored in s3STAFF.DEPARTMENT. A name with no match returns 0, and then the
                ' department is left as it was and blnChanged is not set.
                If myStaffInfo.Department <> comboDeptGen.EditValue Then
                    Dim dbDeptGen As Long = GetDepartmentID(comboDeptGen.EditValue)

                    If Not dbDeptGen = 0 Then
                        UpdateField("s3STAFF", "DEPARTMENT", dbDeptGen.ToString, "STAFFID='" & myStaffID & "'")
                        blnChanged = True
                    End If
                End If
                ' An empty box writes NULL; otherwise CDate parses the text under the current
                ' culture and it is rewritten month first, so "25/12/1990" on a day-first system
                ' becomes "12/25/1990". Text that is not a date makes CDate throw, which lands in
                ' the Catch.
                If Not myStaffInfo.DOB = txtDOB.Text Then
                    If txtDOB.Text = "" Then
                        UpdateField("agHRSTAFFDETAIL", "dDATEOFBIRTH", "NULL", "sSTAFFID='" & myStaffID & "'")
                    Else
                        UpdateField("agHRSTAFFDETAIL", "dDATEOFBIRTH", "'" & Format(CDate(txtDOB.Text), "MM/dd/yyyy") & "'", "sSTAFFID='" & myStaffID & "'")
                    End If
                    blnChanged = True
                End If
                If Not myStaffInfo.ID = txtID.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sUNIQUEID", txtID.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                If Not myStaffInfo.Notes = memoNotes.Text Then
                    UpdateTextField("agHRSTAFFDETAIL", "sNOTES", memoNotes.Text, "sSTAFFID", myStaffID)
                    blnChanged = True
                End If
                ' The emergency contact numbers are replaced as a whole: every agHRSTAFFECONT row
                ' for the staff member is deleted, then one row per grid row is inserted with a
                ' fresh key from GetNewSeed.
                If blnEPhoneChanged = True Then
                    'Get rid of existing Data for Staff Member
                    mySQLString = "DELETE FROM agHRSTAFFECONT WHERE sSTAFFID='" & myStaffID & "'"
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    ' This DELETE runs on myExec with no parameters of its own; it relies on
                    ' ExecuteWithValues having cleared the parameter list after its last use.
                    myExec.ExecuteNonQuery()
                    'Add New List Items
                    For iAloop = 0 To gridviewEPhone.RowCount - 1
                        Dim myMem As DataRow = gridviewEPhone.GetDataRow(iAloop)
                        mySQLString = "INSERT INTO agHRSTAFFECONT (SYSHRSTAFFECONT, sSTAFFID, sDESC, iNUMBER) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",'" & myStaffID & "',?,?)"
                        ExecuteWithValues(mySQLString, myMem("sDESC").ToString, myMem("iNUMBER").ToString)
                    Next
                    blnChanged = True

                End If
                ' dSTART is written only when blnStartDateChanged is set, not by comparing with
                ' myStaffInfo; the box must then hold a date or CDate throws.
                If blnStartDateChanged = True Then
                    UpdateField("agHRSTAFFDETAIL", "dSTART", "'" & Format(CDate(txtStartDate.Text), "MM/dd/yyyy") & "'", "sSTAFFID='" & myStaffID & "'")
                    blnChanged = True
                End If
                If blnChanged = True Then
                    cMsgBoxOK("OK", "Changes Applied Successfully", "Apply Changes", False, False)
                End If
                'Put an Audit in History
                Audit()
            Catch ex As Exception
                ' Each update has already run on its own, so columns written before the failing
                ' step keep their new values when this message is shown.
                cMsgBoxOK("OK", "There Was An Error Applying Changes", "Error", False, False)
            End Try
        Else
            ' Creating needs at least one of forename and surname; either one alone is enough.
            If Not txtForename.Text = "" Or Not txtSurname.Text = "" Then
                If Not comboDeptGen.EditValue Is Nothing And comboDeptGen.EditValue <> "" Then
                    Try
                        ' Two separate seeds are taken: mySysID becomes the s3STAFF row key and
                        ' mySysStaffID becomes the staff ID that the other tables use to refer to
                        ' this person.
                        Dim mySysID As Long = s3GBCode.GetNewSeed(myDad)
                        Dim mySysStaffID As Long = s3GBCode.GetNewSeed(myDad)
                        Dim lngDepartment As Long
                        ' The department is first taken from arrDepts by the combo's position, or
                        ' 0 when nothing is selected; GetDepartmentID below replaces it when that
                        ' lookup finds the name.
                        If comboDeptGen.SelectedIndex >= 0 Then
                            lngDepartment = arrDepts.Item(comboDeptGen.SelectedIndex)
                        Else
                            lngDepartment = 0
                        End If
                        ' Parsed before any insert, so a start date box that is not a date throws
                        ' here and nothing is written.
                        Dim strStartDate As String = Format(CDate(txtStartDate.Text), "MM/dd/yyyy")
                        ' USERID starts at 0; only the two names go in as parameters, and the
                        ' flags and department are built into the SQL text.
                        mySQLString = "INSERT INTO s3STAFF (SYSID,STAFFID,FORENAME,SURNAME,USERID,CANSELL, ENABLED,DEPARTMENT) VALUES (" & mySysID.ToString & ",'" & mySysStaffID.ToString & "',?,?,0,'" & chkCanSell.Checked.ToString() & "','" & chkEnabled.Checked.ToString() & "'," & lngDepartment.ToString & ")"
                        ExecuteWithValues(mySQLString, txtForename.Text, txtSurname.Text)
                        'Set Department
                        Dim myGenDept As Long = GetDepartmentID(comboDeptGen.EditValue)
                        If Not myGenDept = 0 Then
                            UpdateField("s3STAFF", "DEPARTMENT", myGenDept.ToString, "STAFFID='" & mySysStaffID.ToString & "'")
                        End If
                        Dim myHRDetailID As Long = s3GBCode.GetNewSeed(myDad)
                        ' There are 19 "?" markers: the 16 text fields from sTITLE to
                        ' sERELATIONSHIP, then sNINUMBER, sUNIQUEID and sNOTES. The call below
                        ' must pass exactly these 19 values in this order. dSTART comes from the
                        ' start date box and dSTARTROLE from today, both month first. iBRADFORD
                        ' starts at 0.
                        mySQLString = "INSERT INTO agHRSTAFFDETAIL (SYSHRSTAFFDETAIL, sSTAFFID, sTITLE, sHOMEPHONE, sMOBILEPHONE, sEMAIL, sADDRESS1, sADDRESS2, sADDRESS3, sADDRESS4, sPOSTCODE, sECONTACT, sEADDRESS1, sEADDRESS2, sEADDRESS3, sEADDRESS4, sEPOSTCODE, sERELATIONSHIP, dSTART, dSTARTROLE, sNINUMBER, iBRADFORD, sUNIQUEID, sNOTES) VALUES (" & myHRDetailID.ToString & "," & mySysStaffID.ToString & ",?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,'" & strStartDate & "','" & Format(Now, "MM/dd/yyyy") & "',?,0,?,?)"
                        ExecuteWithValues(mySQLString, txtTitle.Text, txtHomePhone.Text, txtMobilePhone.Text, txtEMail.Text, txtAddress1.Text, txtAddress2.Text, txtAddress3.Text, txtAddress4.Text, txtPostcode.Text, txtEContact.Text, txtEAddress1.Text, txtEAddress2.Text, txtEAddress3.Text, txtEAddress4.Text, txtEPostcode.Text, txtERelationship.Text, txtNINumber.Text, txtID.Text, memoNotes.Text)
                        ' The date of birth is set in a second statement, only when IsDate accepts
                        ' the box text, so a blank or invalid entry leaves dDATEOFBIRTH unset
                        ' instead of failing the save.
                        If Not txtDOB.EditValue Is Nothing AndAlso IsDate(txtDOB.Text) Then
                            mySQLString = "UPDATE agHRSTAFFDETAIL SET dDATEOFBIRTH='" & Format(CDate(txtDOB.Text), "MM/dd/yyyy") & "' WHERE sSTAFFID='" & mySysStaffID.ToString & "'"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        End If
                        'First Hours For This Week
                        Dim myWeekID As Long = s3GBCode.GetNewSeed(myDad)
                        ' Every new staff member gets one agHRSTAFFHOURS row with iWEEK set to 1.
                        mySQLString = "INSERT INTO agHRSTAFFHOURS (SYSHRSTAFFHOURS, sSTAFFID,iWEEK) VALUES (" & myWeekID.ToString & ",'" & mySysStaffID.ToString & "',1)"
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                        'Add Contact Numbers
                        If blnEPhoneChanged = True Then
                            'Get rid of existing Data for Staff Member
                            mySQLString = "DELETE FROM agHRSTAFFECONT WHERE sSTAFFID='" & mySysStaffID.ToString & "'"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                            'Add New List Items
                            For iAloop = 0 To gridviewEPhone.RowCount - 1
                                Dim myMem As DataRow = gridviewEPhone.GetDataRow(iAloop)
                                mySQLString = "INSERT INTO agHRSTAFFECONT (SYSHRSTAFFECONT, sSTAFFID, sDESC, iNUMBER) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",'" & mySysStaffID.ToString & "',?,?)"
                                ExecuteWithValues(mySQLString, myMem("sDESC").ToString, myMem("iNUMBER").ToString)
                            Next
                        End If
                        ' Storing the new ID switches later clicks on this form to the update
                        ' path; the parent control's Name is set to the same ID.
                        myStaffID = mySysStaffID
                        Me.Parent.Name = mySysStaffID
                        'Add To The Calendar
                        Dim myCalItem As DataRow = myMum.myStaffTable.NewRow
                        myCalItem("Name") = txtForename.Text & " " & txtSurname.Text
                        myCalItem("Division") = comboDivision.SelectedItem
                        myCalItem("StaffID") = myStaffID
                        myCalItem("Department") = comboDeptGen.SelectedItem
                        myMum.myStaffTable.Rows.Add(myCalItem)

                        'Put an Audit in History
                        Audit()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "There Was An Error Saving Staff Details", "Error", False, False)
                    End Try
                Else
                    cMsgBoxOK("OK", "Please Select A Department", "Error", False, False)
                End If
            Else
                cMsgBoxOK("OK", "Please Enter A Name", "Error", False, False)
            End If
        End If
        LoadForm()
    End Sub

    ''' <summary>
    ''' Binds arrValues in order to the "?" markers in strSQL; OLE DB parameters are positional, so
    ''' the count and order must match the markers and the names do not matter. The list is cleared
    ''' before running and again in Finally, so the shared myExec carries no leftover parameters
    ''' into the plain ExecuteNonQuery calls elsewhere in the class.
    ''' </summary>
    Private Sub ExecuteWithValues(ByVal strSQL As String, ByVal ParamArray arrValues() As Object)
        myExec.CommandText = strSQL
        myExec.Connection = myDad.myOleConnection
        myExec.Parameters.Clear()
        Try
            For Each myValue As Object In arrValues
                myExec.Parameters.AddWithValue("?", myValue)
            Next
            myExec.ExecuteNonQuery()
        Finally
            myExec.Parameters.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Only the value and the key are parameters, while table, field and key column names are
    ''' joined into the SQL text; UpdateTextField("agHRSTAFFDETAIL", "sTITLE", "Dr", "sSTAFFID",
    ''' "42") runs UPDATE agHRSTAFFDETAIL SET sTITLE=? WHERE sSTAFFID=? with "Dr" and "42".
    ''' </summary>
    Private Sub UpdateTextField(ByVal strTable As String, ByVal strField As String, ByVal strValue As String, ByVal strKeyField As String, ByVal strKey As String)
        ExecuteWithValues("UPDATE " & strTable & " SET " & strField & "=? WHERE " & strKeyField & "=?", strValue, strKey)
    End Sub

    ''' <summary>
    ''' Uses its own command on the shared connection, so myExec's text and parameters are
    ''' untouched. Returns 0 when no row matches or the value is null, and callers treat 0 as no
    ''' department found; a Nothing argument becomes an empty string before matching.
    ''' </summary>
    Private Function GetDepartmentID(ByVal objDepartment As Object) As Long
        Using myCmd As New OleDb.OleDbCommand("SELECT SYSID FROM s3STAFFDEPARTMENTS WHERE DEPARTMENT=?", myDad.myOleConnection)
            myCmd.Parameters.AddWithValue("?", Convert.ToString(objDepartment))
            Dim myResult As Object = myCmd.ExecuteScalar()
            If myResult Is Nothing OrElse IsDBNull(myResult) Then
                Return 0
            End If
            Return CLng(myResult)
        End Using
    End Function

#End Region
#Region "Outlets"

    ''' <summary>
    ''' Adds the outlet selected in comboOutlet to myOutletTable in memory only, and sets
    ''' blnOutletsChanged to record that the list differs.
    ''' </summary>
    Private Sub bttnOutletAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnOutletAdd.Click
        'Add A Sales Outlet To Staff Member Details
        Try
            ' Set to True when any existing row already has the selected outlet's SYSID; the new
            ' row is added only when it stays False.
            Dim blnNotPresent As Boolean = False

            For iAloop = 0 To myOutletTable.Rows.Count - 1
                ' With no outlet selected, SelectedIndex is -1 and indexing arrOutlet throws,
                ' which the Catch reports as an error adding the outlet.
                If arrOutlet(comboOutlet.SelectedIndex).SYSID = myOutletTable.Rows(iAloop).Item("sOUTLETID") Then
                    blnNotPresent = True
                End If
            Next
            If blnNotPresent = False Then
                Dim myRow As DataRow = myOutletTable.NewRow()
                Dim strDefault As String
                Dim strCodeReq As String
                ' The first outlet added to an empty list becomes the default; later ones do not.
                If myOutletTable.Rows.Count = 0 Then
                    strDefault = "True"
                Else
                    strDefault = "False"
                End If
                If chkCodeReq.Checked = True Then
                    strCodeReq = "True"
                Else
                    strCodeReq = "False"
                End If
                ' New rows get SYSID 0 here rather than a seed from GetNewSeed.
                myRow.Item("SYSID") = 0
                myRow.Item("sSTAFFOUTLETID") = myStaffOutletID
                myRow.Item("sOUTLETID") = arrOutlet(comboOutlet.SelectedIndex).SYSID
                myRow.Item("Sales Outlet") = comboOutlet.Text
                myRow.Item("Code Req") = strCodeReq
                myRow.Item("Default") = strDefault
                myOutletTable.Rows.Add(myRow)
                ' Rebinds the grid to the table so the added row is shown.
                gridSalesOutlets.DataSource = myOutletTable
                blnOutletsChanged = True
            Else
                cMsgBoxOK("Ok", "This Outlet already exists in the List and cannot be Added again.", "Error", False, False)
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Adding The Outlet", "Error", False, False)
        End Try
    End Sub
#End Region

#End Region

End Class
