''' <summary>
''' Manages two kinds of staff-to-job-role links. Default rows live in agCUSTSTAFFDEFAULT and are
''' keyed by staff member, job role and customer type, with an escalation staff member and a list of
''' postcode areas; customer-specific rows live in agCUSTSTAFFASSIGN and use the customer ID held in
''' myMum.lblSYSID. When bSysMenu is set, loading fills the staff grids, the role grids, the area
''' list and the drop-downs; otherwise only the drop-downs are filled. Focusing a staff member in
''' either staff grid fills the assigned-roles grid, and focusing one of those roles loads its
''' details into the editors through PopRoleInfo. The Edit/Save and Remove/Cancel buttons move the
''' form between browse and edit mode through EnableDisableInfo, and Save writes default rows
''' through InsertRoleInfo. The flags blnViewSet and blnChange stop the grid and customer-type
''' handlers from reacting to changes the code makes itself.
''' </summary>
Public Class frmCustRole
    ''' <summary>
    ''' Shared OleDb command used by GetDataField and by the delete in bttnRemoveRole_Click. Each
    ''' caller sets its CommandText and Connection before executing it.
    ''' </summary>
    Private myExec As New OleDb.OleDbCommand
    ''' <summary>
    ''' The text of lblSYSID on this form is the customer ID bound into the agCUSTSTAFFASSIGN
    ''' queries in lsbRoleName_Click and btnAssignRole_Click.
    ''' </summary>
    Public myMum As frmCusts
    ''' <summary>
    ''' Supplies the ADODB connection (myConnection), the OleDb connection (myOleConnection) and the
    ''' UserId written to the audit trail.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' When above zero, LoadForm lists this customer's delivery addresses and the search button
    ''' does nothing. At zero, the name search in btnStaffSearch_Click is used instead.
    ''' </summary>
    Public custID As Integer
    Private custRole As String = ""
    Private defAssignee As String = ""
    Private defEsc As String = ""
    Private custType As String = ""
    ''' <summary>
    ''' True runs the full LoadForm on Load; False fills only the drop-downs.
    ''' </summary>
    Public bSysMenu As Boolean = True
    ''' <summary>
    ''' This is the last lbCustType index accepted in edit mode or shown for a focused role, and it
    ''' is restored outside edit mode.
    ''' </summary>
    Private iCust As Integer = -1
    ''' <summary>
    ''' Set while the code itself changes lbCustType, so that its SelectedIndexChanged handler
    ''' records the new index instead of reverting it.
    ''' </summary>
    Private blnChange As Boolean = False
    ''' <summary>
    ''' Re-entrancy guard shared by the two staff-grid FocusedRowChanged handlers, so that focusing
    ''' the matching row in the other grid does not start the sync again.
    ''' </summary>
    Private blnViewSet As Boolean = False


    ''' <summary>
    ''' Returns a row count. An empty clause counts the whole table. Callers that join tables pass
    ''' them comma-separated in tbl and put the join condition in clause, as btnStaffSearch_Click
    ''' does.
    ''' </summary>
    Public Function numFound(ByVal tbl As String, ByVal field As String, ByVal clause As String) As Integer
        Dim rstGet As New OleDb.OleDbCommand
        Dim SQLstring As String
        If clause.Length = 0 Then
            SQLstring = "SELECT COUNT(" & field & ") as numFound FROM " & tbl
        Else
            SQLstring = "SELECT COUNT(" & field & ") as numFound FROM " & tbl & " WHERE " & clause
        End If

        rstGet.Connection = myDad.myOleConnection
        rstGet.CommandType = CommandType.Text
        rstGet.CommandText = SQLstring
        ' ExecuteScalar returns the single COUNT value, and CInt turns it into the result.
        numFound = CInt(rstGet.ExecuteScalar())

    End Function
    ''' <summary>
    ''' Looks up the idField of the first row whose column equals value and returns 0 when no row
    ''' matches. The column may be an expression such as "forename + ' ' + surname", which is how
    ''' staff names taken from the combos are turned back into staff IDs.
    ''' </summary>
    Public Function getID(ByVal table As String, ByVal column As String, ByVal value As String, _
                          ByVal idField As String) As Integer
        Dim rstGet As New ADODB.Recordset
        Dim mySQLstring As String
        ' An empty value matches no row, so 0 comes back. A blank customer type in
        ' InsertRoleInfo resolves this way.
        If value.Length = 0 Then
            mySQLstring = "Select " & idField & " from " & table & " where 1 = 0"
        Else
            ' Single quotes are doubled, so a value of O'Neil is sent as 'O''Neil'.
            mySQLstring = "Select " & idField & " from " & table & " where " & column & " = '" & Replace(value, "'", "''") & "'"
        End If
        rstGet.ActiveConnection = myDad.myConnection

        rstGet.Open(mySQLstring)
        If rstGet.EOF Then
            getID = 0
        Else
            ' With no ORDER BY, the row used when several match is whichever row the provider
            ' returns first.
            rstGet.MoveFirst()
            getID = CInt(rstGet.Fields(idField).Value)
        End If
        rstGet.Close()
    End Function
    ''' <summary>
    ''' Clears and refills the staff, role and customer-type pick lists from the database. The item
    ''' text written here must match what getID later searches for.
    ''' </summary>
    Sub popDropDowns()
        lsbCustName.Items.Clear()
        lsbCustID.Items.Clear()
        lbCustType.Items.Clear()
        lsbRoleName.Items.Clear()
        cmbRoleStaff.Properties.Items.Clear()
        cbEscStaff.Properties.Items.Clear()
        cbRoles.Properties.Items.Clear()
        lbCustType.Items.Clear()
        lbCustFound.Visible = True

        Dim rst As New ADODB.Recordset
        Dim rstRole1 As ADODB.Recordset
        Dim rstCustType As ADODB.Recordset
        ' Lists only enabled users whose staff record is linked to a non-zero user ID, ordered by
        ' surname and then forename.
        Dim SQLstring As String = "select forename, surname from s3user, s3staff where s3user.enabled = 1 and s3staff.userid = s3user.sysid and (userid is not null and userid <> 0)"
        SQLstring = SQLstring & " order by surname, forename"
        rst.ActiveConnection = myDad.myConnection

        rst.Open(SQLstring)

        rst.MoveFirst()
        Do While Not rst.EOF
            ' The same "forename surname" text goes into all three staff combos. getID later
            ' matches it against forename + ' ' + surname, so both formats must stay the same.
            cmbRoleStaff.Properties.Items.Add(rst.Fields("forename").Value & " " & rst.Fields("surname").Value)
            cmbRoleEscStaff.Properties.Items.Add(rst.Fields("forename").Value & " " & rst.Fields("surname").Value)
            cbEscStaff.Properties.Items.Add(rst.Fields("forename").Value & " " & rst.Fields("surname").Value)
            rst.MoveNext()

        Loop
        rst.Close()


        ' Open the role name recordset, and loop through.
        rstRole1 = New ADODB.Recordset
        rstRole1.ActiveConnection = myDad.myConnection
        rstRole1.Open("Select sysJobRoles, sJobRole From agJobRoles Order By sJobRole")


        If Not rstRole1.EOF Then
            rstRole1.MoveFirst()
            Do While Not rstRole1.EOF
                lsbRoleName.Items.Add(rstRole1.Fields("sJobRole").Value)
                cbRoles.Properties.Items.Add(rstRole1.Fields("sJobRole").Value)
                rstRole1.MoveNext()
            Loop
        Else
            ' When no job roles exist, a placeholder item is added so the lists are not empty.
            lsbRoleName.Items.Add("NO ROLES ADDED")
            cbRoles.Properties.Items.Add("NO ROLES ADDED")
        End If

        rstRole1.Close()

        rstCustType = New ADODB.Recordset
        rstCustType.ActiveConnection = myDad.myConnection
        rstCustType.Open("Select Description from s3CustomerTypes Order by Description")
        rstCustType.MoveFirst()

        Do While Not rstCustType.EOF

            ' Customer types are stored as their Description text. InsertRoleInfo, PopRoleInfo and
            ' bttnRemoveRole_Click look the ID up again from this text.
            lbCustType.Items.Add(rstCustType.Fields("Description").Value)
            rstCustType.MoveNext()
        Loop

        rstCustType.Close()
    End Sub

    Private Sub lsbCustName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbCustName.Click, lsbCustName.SelectedIndexChanged
        ' lsbCustID runs parallel to lsbCustName, one ID per listed address. Keeping the indexes
        ' equal makes the selected ID follow the selected name.
        lsbCustID.SelectedIndex = lsbCustName.SelectedIndex
    End Sub


    Private Sub frmCustRole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' bSysMenu must be set before the form loads, because it decides between the full load and
        ' the drop-downs alone.
        If bSysMenu Then

            LoadForm()

        Else

            popDropDowns()

        End If


    End Sub

    ''' <summary>
    ''' Puts the form in browse mode, fills every list and grid, and then, when custID is set, lists
    ''' that customer's delivery addresses.
    ''' </summary>
    Public Sub LoadForm()

        ' Disable the details 
        EnableDisableInfo(False)

        ' Populate drop downs
        popDropDowns()

        ' Populate the staff grids
        PopStaffGrids()

        ' Populate the area check list
        PopAreaCheckList()

        ' Populate jobrole grid
        popJobRolesGrid()

        If custID > 0 Then
            lbCustFound.Visible = True


            Dim rst As ADODB.Recordset

            Dim SQLstring As String = "SELECT AccountNo, Name, s3CUSTOMER.SysID, Address1, Address2, Address3, PostCode FROM s3CUSTOMER "
            SQLstring = SQLstring & "INNER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"
            ' custID is an Integer, so it is added as digits. Only addresses flagged Delivery =
            ' 'Y' are returned.
            SQLstring = SQLstring & " Where s3CUSTOMER.SysID = " & custID & " AND Delivery = 'Y' Order by Name"

            rst = New ADODB.Recordset
            rst.ActiveConnection = myDad.myConnection

            rst.Open(SQLstring)
            If Not rst.EOF Then
                rst.MoveFirst()
                Do While Not rst.EOF

                    ' Each entry reads "AccountNo : Name - Address1 Address2 Address3, PostCode".
                    ' The matching SysID goes into lsbCustID at the same index.
                    lsbCustName.Items.Add(rst.Fields("AccountNo").Value.ToString & " : " & rst.Fields("Name").Value.ToString & " - " & rst.Fields("Address1").Value.ToString & " " & rst.Fields("Address2").Value.ToString & " " & rst.Fields("Address3").Value.ToString & ", " & rst.Fields("PostCode").Value.ToString)
                    lsbCustID.Items.Add(rst.Fields("sysid").Value)
                    rst.MoveNext()

                Loop
            Else
                lsbCustName.Items.Add("No matches found.")
            End If

            rst.Close()
            TextEdit1.Text = ""
            ' Selecting the first entry fires lsbCustName_SelectedIndexChanged, which selects the
            ' matching ID.
            lsbCustName.SelectedIndex = 0

        End If


    End Sub
    ''' <summary>
    ''' Fills chklstArea with postcode area codes, all unchecked. Where the codes come from depends
    ''' on s3GBCode.cnstbCRMVer. Any exception is reported with a message box instead of being
    ''' raised.
    ''' </summary>
    Private Sub PopAreaCheckList()

        chklstArea.Items.Clear()

        Try
            If Not (s3GBCode.cnstbCRMVer) Then
                ' Takes the first two characters of each postcode. For example, "AB10 1AA" gives
                ' "AB". DISTINCT leaves one item per value.
                Dim strSQL = "select distinct substring(pcd,1,2) as area from s3UKPOST "
                Dim rstArea As ADODB.Recordset
                rstArea = New ADODB.Recordset
                ' A keyset cursor is opened so that RecordCount gives a real count for the test
                ' below.
                rstArea.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                If rstArea.RecordCount > 0 Then
                    rstArea.MoveFirst()
                    Do While Not rstArea.EOF

                        Dim checkitem2 As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(rstArea.Fields("area").Value)

                        chklstArea.Items.Add(checkitem2)

                        rstArea.MoveNext()

                    Loop
                End If

                rstArea.Close()
                ' Sorting is set only on this branch; the fixed list below is already in
                ' alphabetical order.
                chklstArea.SortOrder = System.Windows.Forms.SortOrder.Ascending
            Else
                Dim strAreas = "AB,AL,B,BA,BB,BD,BH,BL,BN,BR,BS,BT,CA,CB,CF,CH,CM,CO,CR,CT,CV,CW,DA,DD,DE,DG,DH,DL,DN,DT,DY,E,EC,EH,EN,EX,FK,FY,G,GL,GU,HA,HD,HG,HP,HR,HS,HU,HX,IG,IP,IV,KA,KT,KW,KY,L,LA,LD,LE,LL,LN,LS,LU,M,ME,MK,ML,N,NE,NG,NN,NP,NR,NW,OL,OX,PA,PE,PH,PL,PO,PR,RG,RH,RM,S,SA,SE,SG,SK,SL,SM,SN,SO,SP,SR,SS,ST,SW,SY,TA,TD,TF,TN,TQ,TR,TS,TW,UB,W,WA,WC,WD,WF,WN,WR,WS,WV,YO,ZE"
                Dim vAreas = strAreas.Split(","c)
                For i As Integer = 0 To vAreas.Length - 1
                    ' The second argument adds each fixed area code unchecked.
                    Dim chkIt As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(vAreas(i), False)
                    chklstArea.Items.Add(chkIt)
                Next
            End If

        Catch exc As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Area Codes", "Error")

        End Try

    End Sub
    ''' <summary>
    ''' Saves the editor values as a default row for each staff row handle in arrRowHandle. An
    ''' existing row matching staff, role and customer type is updated; if none matches, a new one
    ''' is inserted.
    ''' </summary>
    Private Sub InsertRoleInfo(ByVal arrRowHandle As Array)


        For i As Integer = 0 To arrRowHandle.Length - 1
            ' The handles belong to gridviewStaffAll, so SYSID here is the staff member's ID.
            Dim rwRow As DataRow = gridviewStaffAll.GetDataRow(CInt(arrRowHandle(i)))

            Dim rstFind As ADODB.Recordset, SQLstring As String
            ' The role and customer-type IDs come from the editors, so they are the same for every
            ' staff member in the loop.
            Dim iRoleID As Integer = getID("agJobRoles", "sJobRole", cbRoles.Text, "sysJobRoles")
            Dim strCustType As String
            If (lbCustType.SelectedItem Is Nothing) Then
                strCustType = ""
            Else
                strCustType = CStr(lbCustType.SelectedItem)
            End If

            ' When no customer type is selected, strCustType is empty, getID returns 0, and the
            ' row is stored with customer type 0.
            Dim iCustType As Integer = getID("s3CustomerTypes", "Description", strCustType, "SysID")

            SQLstring = "SELECT agCUSTSTAFFDEFAULT.sysID AS SYSID, agCUSTSTAFFDEFAULT.iRoleID AS iROLEID, agCUSTSTAFFDEFAULT.staffID AS STAFFID, "
            SQLstring += "agCUSTSTAFFDEFAULT.iCustType AS iCUSTTYPE, s3STAFF.FORENAME + ' ' +  s3STAFF.SURNAME AS [Name] "
            SQLstring += "FROM agCUSTSTAFFDEFAULT LEFT OUTER JOIN s3STAFF ON agCUSTSTAFFDEFAULT.staffID = s3STAFF.SYSID WHERE iCUSTTYPE="
            SQLstring += iCustType.ToString
            SQLstring += " AND iROLEID=" & iRoleID.ToString
            SQLstring += " AND agCUSTSTAFFDEFAULT.STAFFID=" & rwRow("SYSID").ToString
            rstFind = New ADODB.Recordset
            rstFind.Open(SQLstring, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)


            ' A matching row keeps its keys, and only its escalation staff and area list are
            ' rewritten.
            If rstFind.RecordCount > 0 Then
                'UPDATE EXISTING RECORD
                Dim iEscStaffID As Integer = getID("s3Staff", "forename + ' ' + surname", cbEscStaff.Text, "SysID")

                Dim strAreaCodes As String = ""
                Dim sSQL As String
                For intX As Integer = 0 To chklstArea.CheckedItems.Count - 1
                    ' Checked areas are joined with ", ", so checking AB, CF and E gives "AB, CF,
                    ' E". PopRoleInfo splits on the same separator to check them again.
                    If intX = chklstArea.CheckedItems.Count - 1 Then
                        strAreaCodes += chklstArea.CheckedItems(intX)

                    Else
                        strAreaCodes = strAreaCodes + chklstArea.CheckedItems(intX) + ", "
                    End If

                Next

                sSQL = "UPDATE agCUSTSTAFFDEFAULT SET ESCSTAFFID=" & iEscStaffID.ToString & ", sAREA=? WHERE agCUSTSTAFFDEFAULT.SYSID=" & rstFind.Fields("SYSID").Value.ToString
                Dim cmdUpdate As New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
                ' The area list is passed as the single positional parameter that stands for the
                ' "?" in sAREA=?.
                cmdUpdate.Parameters.AddWithValue("?", strAreaCodes)

                cmdUpdate.ExecuteNonQuery()
                ' Each update is audited against the SYSID of the row it changed.
                s3GBCode.audit(CInt(myDad.UserId), "agcuststaffdefault", "update", CInt(rstFind.Fields("SYSID").Value), myDad)

            Else    'INSERT NEW RECORD
                Dim iEscStaffID As Integer = getID("s3Staff", "forename + ' ' + surname", cbEscStaff.Text, "SysID")

                Dim strAreaCodes As String = ""
                Dim sSQL As String
                For intX As Integer = 0 To chklstArea.CheckedItems.Count - 1
                    If intX = chklstArea.CheckedItems.Count - 1 Then
                        strAreaCodes += chklstArea.CheckedItems(intX)

                    Else
                        strAreaCodes = strAreaCodes + chklstArea.CheckedItems(intX) + ", "
                    End If

                Next

                ' New rows take their key from s3GBCode.GetNewSeed and are stored with iCUSTID 0.
                ' popJobRolesGrid selects rows by that 0.
                Dim myNewID As Long = s3GBCode.GetNewSeed(myDad)
                sSQL = "INSERT INTO agCUSTSTAFFDEFAULT (SYSID,iCUSTID,iROLEID,STAFFID,ESCSTAFFID,iCUSTTYPE,sAREA) " & _
                "VALUES (" & myNewID.ToString & ",0," & iRoleID.ToString & "," & rwRow("SYSID").ToString & "," & _
                iEscStaffID.ToString & "," & iCustType.ToString & ",?)"

                Dim cmdInsert As New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
                cmdInsert.Parameters.AddWithValue("?", strAreaCodes)

                cmdInsert.ExecuteNonQuery()
                s3GBCode.audit(CInt(myDad.UserId), "agcuststaffdefault", "insert", CInt(myNewID), myDad)
            End If

            rstFind.Close()

        Next

    End Sub

    ''' <summary>
    ''' Starts edit mode for the staff member focused in gridviewStaffAll. It clears the editors and
    ''' adds the staff member to the in-memory staff table when needed; nothing is written until
    ''' Save.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAssign.Click


        ClearInfo()


        EnableDisableInfo(True)

        bttnEditRole.Text = "Save"
        bttnRemoveRole.Text = "Cancel"

        If gridviewStaff.FocusedRowHandle >= 0 Then
            ' Compares the staff member focused in the lower grid with the one focused in
            ' gridviewStaff. When they differ, a new row is added.
            If gridviewStaff.GetDataRow(gridviewStaff.FocusedRowHandle)("staffID") <> gridviewStaffAll.GetDataRow(gridviewStaffAll.FocusedRowHandle)("SYSID") Then
                Dim rwRow As DataRow = CType(gridStaff.DataSource, DataTable).NewRow

                rwRow("staffID") = gridviewStaffAll.GetDataRow(gridviewStaffAll.FocusedRowHandle)("SYSID")
                rwRow("Staff Name") = gridviewStaffAll.GetDataRow(gridviewStaffAll.FocusedRowHandle)("Name")

                CType(gridStaff.DataSource, DataTable).Rows.Add(rwRow)

                Dim i As Integer = 0
                Dim bFocused As Boolean = False


                ' Searches for the newly added staff row and focuses it, which raises
                ' gridviewStaff_FocusedRowChanged and refreshes the assigned-roles grid.
                Do While i < gridviewStaffAll.RowCount And Not bFocused

                    If gridviewStaffAll.GetDataRow(gridviewStaffAll.FocusedRowHandle)("SYSID") = gridviewStaff.GetDataRow(i)("staffID") Then

                        bFocused = True
                        gridviewStaff.FocusedRowHandle = i

                    Else
                        i += 1
                    End If

                Loop
            End If
        Else

            ' With no row focused in gridviewStaff, the selected staff member is always added.
            Dim rwRow As DataRow = CType(gridStaff.DataSource, DataTable).NewRow

            rwRow("staffID") = gridviewStaffAll.GetDataRow(gridviewStaffAll.FocusedRowHandle)("SYSID")
            rwRow("Staff Name") = gridviewStaffAll.GetDataRow(gridviewStaffAll.FocusedRowHandle)("Name")

            CType(gridStaff.DataSource, DataTable).Rows.Add(rwRow)

            Dim i As Integer = 0
            Dim bFocused As Boolean = False


            Do While i < gridviewStaffAll.RowCount And Not bFocused

                If gridviewStaffAll.GetDataRow(gridviewStaffAll.FocusedRowHandle)("SYSID") = gridviewStaff.GetDataRow(i)("staffID") Then

                    bFocused = True
                    gridviewStaff.FocusedRowHandle = i

                Else
                    i += 1
                End If

            Loop

        End If
    End Sub

    ''' <summary>
    ''' Shows who is assigned to the clicked role for the current customer, and labels the assign
    ''' button "Assign Role" or "Reassign Role" depending on whether an assignment exists.
    ''' </summary>
    Private Sub lsbRoleName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbRoleName.Click

        ' Get the customer id

        Dim i As Integer = getID("AGJOBROLES", "SJOBROLE", CStr(lsbRoleName.SelectedValue), "SYSJOBROLES")


        Dim rst As ADODB.Recordset, SQLstring As String


        rst = New ADODB.Recordset

        SQLstring = "SELECT     agCUSTSTAFFASSIGN.sysID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Assignee, "
        SQLstring += " s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS Escalation"
        SQLstring += " FROM         agCUSTSTAFFASSIGN INNER JOIN"
        SQLstring += " s3STAFF ON agCUSTSTAFFASSIGN.staffID = s3STAFF.SYSID INNER JOIN"
        ' Inner joins to both staff rows mean an assignment whose assignee or escalation is
        ' missing from s3STAFF is not found and is shown as unassigned.
        SQLstring += " s3STAFF AS s3STAFF_1 ON agCUSTSTAFFASSIGN.escStaffID = s3STAFF_1.SYSID WHERE ICUSTID = ? AND IROLEID = " & i

        Dim cmdRole As New ADODB.Command
        cmdRole.ActiveConnection = myDad.myConnection
        cmdRole.CommandText = SQLstring
        ' The customer ID text is bound as the "?" parameter. Math.Max keeps the declared size at
        ' least 1 when the label is empty.
        cmdRole.Parameters.Append(cmdRole.CreateParameter("custID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, myMum.lblSYSID.Text.Length), myMum.lblSYSID.Text))

        rst.Open(cmdRole)

        If Not rst.EOF Then

            rst.MoveFirst()
            cmbRoleStaff.Text = rst.Fields("Assignee").Value
            cmbRoleEscStaff.Text = rst.Fields("Escalation").Value
            btnAssignRole.Text = "Reassign Role"

        Else
            cmbRoleStaff.Text = ""
            cmbRoleEscStaff.Text = ""
            btnAssignRole.Text = "Assign Role"
        End If


        rst.Close()


    End Sub


    Private Sub gridviewRoles_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewRolesCust.FocusedRowChanged

    End Sub
    ''' <summary>
    ''' Resets the editors for a new entry. Setting lbCustType to index 0 passes through
    ''' lbCustType_SelectedIndexChanged, which puts back the stored index while the form is in
    ''' browse mode.
    ''' </summary>
    Private Sub ClearInfo()

        cbEscStaff.EditValue = ""

        cbRoles.EditValue = ""

        lbCustType.SelectedIndex = 0

        Dim rowarray As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedIndexCollection = chklstArea.CheckedIndices

        ' The loop relies on CheckedIndices shrinking as each item is unchecked, so it ends once
        ' no item is checked.
        Do While rowarray.Count > 0
            chklstArea.Items(rowarray(0)).CheckState = CheckState.Unchecked
        Loop

    End Sub
    ''' <summary>
    ''' The button caption holds the state: "Edit" enters edit mode, and any other caption ("Save")
    ''' saves.
    ''' </summary>
    Private Sub bttnEditRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEditRole.Click
        If bttnEditRole.Text = "Edit" Then

            EnableDisableInfo(True)

            bttnEditRole.Text = "Save"
            bttnRemoveRole.Text = "Cancel"
        Else
            ' With several staff members selected, every selected row is saved. Otherwise only the
            ' focused row is saved, passed as a one-element array.
            If gridviewStaffAll.SelectedRowsCount > 1 Then
                InsertRoleInfo(gridviewStaffAll.GetSelectedRows())
            Else
                Dim iHandles(0) As Integer
                iHandles(0) = gridviewStaffAll.FocusedRowHandle
                InsertRoleInfo(iHandles)
            End If

            EnableDisableInfo(False)

            bttnEditRole.Text = "Edit"
            bttnRemoveRole.Text = "Remove"
        End If

    End Sub
    ''' <summary>
    ''' Returns the first value of myField that matches myWhere. When no row matches, ExecuteScalar
    ''' gives Nothing, and PopRoleInfo checks for that.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        ' Gets data field and returns data based on select criteria
        Dim strSQL As String = ""

        strSQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere

        myExec.CommandText = strSQL
        myExec.Connection = myDad.myOleConnection

        Return CStr(myExec.ExecuteScalar)

    End Function
    ''' <summary>
    ''' In browse mode, deletes the focused default role from the database and from the grid. In
    ''' edit mode, the button reads "Cancel" and reloads the editors from the focused role.
    ''' </summary>
    Private Sub bttnRemoveRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveRole.Click

        If bttnRemoveRole.Text = "Remove" Then
            Dim rwRow As DataRow = gridviewStaff.GetDataRow(gridviewStaff.FocusedRowHandle)
            Dim rwChildRow As DataRow = gridViewRolesAssigned.GetDataRow(gridViewRolesAssigned.FocusedRowHandle)

            ' The grid shows 'No Customer' when a row has no matching customer type. Unless a type
            ' is actually described that way, getID returns 0, which is the ID InsertRoleInfo
            ' stores for a blank type.
            Dim iCustType As Long = getID("s3CUSTOMERTYPES", "DESCRIPTION", CStr(rwChildRow("Customer Type")), "SYSID")
            Dim iRoleID As Long = getID("agJobRoles", "sJobRole", s3GBCode.FixNull(rwChildRow("Job Role")), "sysJobRoles")

            Dim sSQL As String
            ' The delete is keyed on staff, customer type and role, so only the default row for
            ' the focused grid row is removed.
            sSQL = "DELETE FROM agCUSTSTAFFDEFAULT WHERE STAFFID=" & rwRow(0).ToString & " AND iCUSTTYPE=" & iCustType.ToString & " AND iROLEID=" & iRoleID.ToString

            myExec.CommandText = sSQL
            myExec.Connection = myDad.myOleConnection

            myExec.ExecuteNonQuery()
            ' The row is removed from the bound table by position, so the grid's focused handle is
            ' taken as the row's index in that table.
            CType(gridRolesAssigned.DataSource, DataTable).Rows.RemoveAt(gridViewRolesAssigned.FocusedRowHandle)
        Else
            EnableDisableInfo(False)
            PopRoleInfo()
            bttnRemoveRole.Text = "Remove"
            bttnEditRole.Text = "Edit"
        End If

        ' We should delete the staff member if there is no assigned role.
        If gridViewRolesAssigned.RowCount = 0 Then
            ' Only the in-memory staff table loses the row here. The database rows were already
            ' removed by the delete above.
            CType(gridStaff.DataSource, DataTable).Rows.RemoveAt(gridviewStaff.FocusedRowHandle)

        End If
    End Sub
    ''' <summary>
    ''' Fills the upper grid with each staff member who has at least one default row, and the lower
    ''' grid with all enabled staff. Both ID columns are hidden.
    ''' </summary>
    Private Sub PopStaffGrids()

        gridviewStaff.Columns.Clear()
        Dim gridSQL As String = "SELECT DISTINCT agCUSTSTAFFDEFAULT.staffID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Staff Name]" & _
        "FROM agCUSTSTAFFDEFAULT LEFT OUTER JOIN s3STAFF ON agCUSTSTAFFDEFAULT.staffID = s3STAFF.SYSID"

        Dim tbl As DataTable = New DataTable("Staff")
        Dim da As New OleDb.OleDbDataAdapter(gridSQL, myDad.myOleConnection)

        da.Fill(tbl)
        gridStaff.DataSource = tbl

        ' The first column holds staffID, which other methods read by position, so it must stay
        ' first in the SELECT.
        If gridviewStaff.Columns.Count > 0 Then gridviewStaff.Columns(0).Visible = False


        gridviewStaffAll.Columns.Clear()
        gridSQL = "SELECT SYSID , FORENAME + ' ' + SURNAME AS [Name] FROM s3STAFF WHERE ENABLED = 'True'"
        Dim tbl2 As DataTable = New DataTable("All Staff")
        ' The same adapter is reused for the second grid by replacing its select text.
        da.SelectCommand.CommandText = gridSQL
        da.Fill(tbl2)
        gridStaffAll.DataSource = tbl2

        If gridviewStaffAll.Columns.Count > 0 Then gridviewStaffAll.Columns("SYSID").Visible = False


    End Sub
    ''' <summary>
    ''' Fills the assigned-roles grid for one staff member. The left joins keep rows whose role,
    ''' escalation or customer type has no match. Callers pass -1 to show an empty grid.
    ''' </summary>
    Private Sub PopRoleGrid(ByVal iStaffID As Long)

        Dim gridSQL As String = "SELECT agJOBROLES.sJobRole AS [Job Role], s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Escalation Staff Member], " & _
      " isNull(s3CUSTOMERTYPES.DESCRIPTION,'No Customer') AS [Customer Type] " & _
         "FROM agCUSTSTAFFDEFAULT LEFT OUTER JOIN s3STAFF ON agCUSTSTAFFDEFAULT.escStaffID = s3STAFF.SYSID " & _
         "LEFT OUTER JOIN s3CUSTOMERTYPES ON agCUSTSTAFFDEFAULT.iCustType = s3CUSTOMERTYPES.SYSID " & _
         "LEFT OUTER JOIN agJOBROLES ON agCUSTSTAFFDEFAULT.iRoleID = agJOBROLES.sysJobRoles " & _
         "WHERE agCUSTSTAFFDEFAULT.staffid=" & iStaffID.ToString


        Dim tbl As DataTable = New DataTable("Roles")
        Dim da As New OleDb.OleDbDataAdapter(gridSQL, myDad.myOleConnection)


        da.Fill(tbl)
        gridRolesAssigned.DataSource = tbl


    End Sub

    Private Sub gridviewStaff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridviewStaff.Click
        ' Turns the row highlight back on, after gridviewStaffAll_FocusedRowChanged may have
        ' turned it off.
        SwitchViewFocus(gridviewStaff, True)
    End Sub

    ''' <summary>
    ''' When a staff member with defaults is focused, this shows their roles and focuses the same
    ''' person in the all-staff grid. blnViewSet stops that grid's handler from running the sync
    ''' back.
    ''' </summary>
    Private Sub gridviewStaff_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewStaff.FocusedRowChanged
        If Not blnViewSet Then
            blnViewSet = True
            ' The all-staff selection is cleared first, so only the matching row ends up selected.
            gridviewStaffAll.ClearSelection()
            If e.FocusedRowHandle > -1 Then

                PopRoleGrid(CType(gridviewStaff.GetDataRow(e.FocusedRowHandle)("staffID"), Long))

                Dim i As Integer = 0
                Dim bFocused As Boolean = False

                lblAssigned.Text = "Roles Assigned To " + gridviewStaff.GetDataRow(e.FocusedRowHandle)("Staff Name")

                Do While i < gridviewStaffAll.RowCount And Not bFocused

                    If gridviewStaff.GetDataRow(e.FocusedRowHandle)("staffID") = gridviewStaffAll.GetDataRow(i)("SYSID") Then

                        bFocused = True


                        gridviewStaffAll.SelectRow(i)
                        FocusRow(gridviewStaffAll, gridviewStaffAll.FocusedRowHandle, i)

                    Else
                        i += 1
                    End If

                Loop

            Else

                lblAssigned.Text = ""
                PopRoleGrid(-1)

            End If
            blnViewSet = False
        End If
    End Sub

    ''' <summary>
    ''' Searches customers by name only when no fixed custID was given. The count is taken first to
    ''' decide between listing the results and showing a no-match line.
    ''' </summary>
    Private Sub btnStaffSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStaffSearch.Click
        If custID = 0 Then
            lsbCustName.Items.Clear()
            lsbCustID.Items.Clear()
            ' Quotes are doubled, so a search for O'Brien becomes Name Like '%O''Brien%'.
            Dim strSearch As String = Replace(TextEdit1.Text, "'", "''")
            Dim i As Integer = numFound("s3Customer, s3CustomerAddresses", "Name", "Name Like '%" & strSearch & "%' AND Delivery = 'Y' and s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID")

            Dim rst As ADODB.Recordset, SQLstring As String

            rst = New ADODB.Recordset

            SQLstring = "SELECT AccountNo, Name, s3CUSTOMER.SysID, Address1, Address2, Address3, PostCode FROM s3CUSTOMER "
            SQLstring = SQLstring & "INNER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"
            SQLstring = SQLstring & " Where Name Like '%" & strSearch & "%' AND Delivery = 'Y' Order by Name"
            rst.ActiveConnection = myDad.myConnection

            rst.Open(SQLstring)
            If i > 0 Then

                rst.MoveFirst()
                Do While Not rst.EOF

                    lsbCustName.Items.Add(rst.Fields("AccountNo").Value.ToString & " : " & rst.Fields("Name").Value.ToString & " - " & rst.Fields("Address1").Value.ToString & " " & rst.Fields("Address2").Value.ToString & " " & rst.Fields("Address3").Value.ToString & ", " & rst.Fields("PostCode").Value.ToString)
                    lsbCustID.Items.Add(rst.Fields("sysid").Value)
                    rst.MoveNext()

                Loop

            Else
                lsbCustName.Items.Add("No matches found.")
            End If


            rst.Close()
        End If
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Pressing Enter with non-blank text runs the same search as the button.
        If e.KeyCode = Keys.Enter Then
            If Trim(TextEdit1.Text) <> "" Then

                btnStaffSearch.PerformClick()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Assigns the selected role for the current customer to the chosen staff member and escalation
    ''' staff member. If the role is already assigned, the user is asked first, and on confirmation
    ''' the old row is deleted and replaced.
    ''' </summary>
    Private Sub btnAssignRole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignRole.Click

        Dim myInsert As New OleDb.OleDbCommand, mySQLString As String
        myInsert.Connection = myDad.myOleConnection
        ' Get the ID's of the roles being assigned.
        Dim iStaffID As Integer = getID("s3staff", "forename + ' ' + surname", cmbRoleStaff.Text, "sysid")
        Dim iEscID As Integer = getID("s3staff", "forename + ' ' + surname", cmbRoleEscStaff.Text, "sysid")
        Dim iRoleID As Integer = getID("agJobRoles", "sJobRole", CStr(lsbRoleName.SelectedValue), "sysJobRoles")
        Dim myDelete As String
        ' The customer ID is added once as the only parameter and stays on myInsert for the COUNT,
        ' the sysID lookup, the DELETE and both INSERTs. Each of those texts must keep exactly one "?", and it must
        ' stand for the customer ID.
        myInsert.Parameters.AddWithValue("?", myMum.lblSYSID.Text)
        myInsert.CommandText = "SELECT COUNT(iCustID) as numFound FROM agCustStaffAssign WHERE iCustID = ? and iRoleID = " & iRoleID
        If CInt(myInsert.ExecuteScalar()) > 0 Then
            Dim strMsg As String
            strMsg = "The role " & lsbRoleName.SelectedValue & " is already assigned to a staff member for that customer." & System.Environment.NewLine
            strMsg &= "Would you like to overwrite the current settings?."
            ' A result of 1 is taken as confirmation. Any other answer leaves the existing
            ' assignment unchanged.
            If s3GBCode.cMsgBox("OK", "Cancel", strMsg, "Role already assigned") = 1 Then
                'Delete the existing record
                myDelete = "Delete from agCustStaffAssign where iCustID = ?"
                myDelete &= " and iRoleID = " & iRoleID
                Try
                    myInsert.CommandText = "SELECT TOP 1 sysID FROM agCustStaffAssign WHERE iCustID = ? and iRoleID = " & iRoleID
                    ' The row's sysID is read before the delete so that the audit entry can name
                    ' the row that was removed.
                    Dim iDelID As Integer = CInt(myInsert.ExecuteScalar())
                    myInsert.CommandText = myDelete
                    myInsert.ExecuteScalar()
                    Call s3GBCode.audit(CInt(myDad.UserId), "agCustStaffAssign", "Delete", iDelID, myDad)
                Catch exc As Exception
                    ' A failed delete only shows a message, and the insert below still runs.
                    MsgBox("Error deleting from CustStaffAssign", MsgBoxStyle.Critical, "Error")
                End Try
                Dim iSysID As Integer = CInt(s3GBCode.GetNewSeed(myDad))
                mySQLString = "INSERT INTO agCUSTSTAFFASSIGN(sysID, iCustID, iRoleID, staffID, escStaffID) VALUES("
                mySQLString &= iSysID & ",?," & iRoleID & "," & iStaffID & "," & iEscID & ")"

                myInsert.CommandText = mySQLString
                Try
                    myInsert.ExecuteScalar()
                    Call s3GBCode.audit(CInt(myDad.UserId), "agCUSTSTAFFASSIGN", "insert", iSysID, myDad)

                    LabelControl4.Visible = True


                    ' The confirmation text uses the role and staff names in upper case.
                    LabelControl4.Text = "The role " & lsbRoleName.SelectedItem.ToString.ToUpper & System.Environment.NewLine
                    LabelControl4.Text = LabelControl4.Text & " has been assigned to " & cmbRoleStaff.Text.ToUpper
                    LabelControl4.Text = LabelControl4.Text & " for the customer. " & System.Environment.NewLine
                    LabelControl4.Text = LabelControl4.Text & "The escalation staff member for this role is " & cmbRoleEscStaff.Text.ToUpper

                Catch exc As Exception
                    MsgBox("Error writing to CustStaffAssign", MsgBoxStyle.Critical, "Error")
                End Try
            End If


        Else
            ' With no existing assignment, a new row is inserted straight away with a fresh seed
            ' ID.
            Dim iSysID As Integer = CInt(s3GBCode.GetNewSeed(myDad))
            mySQLString = "INSERT INTO agCUSTSTAFFASSIGN(sysID, iCustID, iRoleID, staffID, escStaffID) VALUES("
            mySQLString &= iSysID & ",?," & iRoleID & "," & iStaffID & "," & iEscID & ")"

            myInsert.CommandText = mySQLString
            Try
                myInsert.ExecuteScalar()
                Call s3GBCode.audit(CInt(myDad.UserId), "agCUSTSTAFFASSIGN", "insert", iSysID, myDad)

                LabelControl4.Visible = True


                LabelControl4.Text = "The role " & lsbRoleName.SelectedItem.ToString.ToUpper & System.Environment.NewLine
                LabelControl4.Text = LabelControl4.Text & " has been assigned to " & cmbRoleStaff.Text.ToUpper
                LabelControl4.Text = LabelControl4.Text & " for the customer. " & System.Environment.NewLine
                LabelControl4.Text = LabelControl4.Text & "The escalation staff member for this role is " & cmbRoleEscStaff.Text.ToUpper

            Catch exc As Exception
                MsgBox("Error writing to CustStaffAssign", MsgBoxStyle.Critical, "Error")
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Lists default assignments stored with iCustID 0. A role appears once for each default row.
    ''' Inner joins drop rows whose assignee or escalation ID is not in s3STAFF, such as an
    ''' escalation stored as 0.
    ''' </summary>
    Sub popJobRolesGrid()

        Dim gridSQL As String = "SELECT     agJOBROLES.sysJobRoles, agJOBROLES.sJobRole AS [Job Role], agJOBROLES.sTaskType AS [Task Type], s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME as [Default Assignee], "
        gridSQL += " s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Default Escalation]"
        gridSQL += " FROM         agJOBROLES INNER JOIN"
        gridSQL += " agCUSTSTAFFDEFAULT ON agJOBROLES.sysJobRoles = agCUSTSTAFFDEFAULT.iRoleID INNER JOIN"
        gridSQL += " s3STAFF AS s3STAFF_1 ON agCUSTSTAFFDEFAULT.staffID = s3STAFF_1.SYSID INNER JOIN"
        gridSQL += " s3STAFF ON agCUSTSTAFFDEFAULT.escStaffID = s3STAFF.SYSID"
        gridSQL += " WHERE(agCUSTSTAFFDEFAULT.iCustID = 0)"
        gridSQL += " ORDER BY [Task Type], [Job Role]"


        Dim tbl As DataTable = New DataTable("Roles")
        Dim da As New OleDb.OleDbDataAdapter(gridSQL, myDad.myOleConnection)

        da.Fill(tbl)
        gridRoles.DataSource = tbl
        ' The hidden first column sysJobRoles is read by gridviewRoles_FocusedRowChanged1.
        gridviewRoles.Columns(0).Visible = False

    End Sub

    Private Sub cmbRoleStaff_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRoleStaff.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Opens help for the hovered control, using its Text as the caption. The late-bound
    ''' sender.text falls back to "Help" when the property cannot be read or is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myCap As String
        Try
            myCap = CStr(sender.text)
        Catch exc As Exception
            myCap = "Help"

        End Try

        If myCap = "" Then myCap = "Help"


        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myCap)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to the MouseHover of every control,
    ''' containers included.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each ctr As Control In ParentCont.Controls

            If ctr.Controls.Count > 0 Then

                Call ItterateControls(ctr)

            End If

            Try

                AddHandler ctr.MouseHover, AddressOf DoHelp

            Catch exc As Exception

            End Try

        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' This second Load handler runs alongside frmCustRole_Load and attaches the hover help.
        Call ItterateControls(Me)
    End Sub


    Private Sub lsbRoleName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsbRoleName.SelectedIndexChanged

    End Sub

    Private Sub gridviewStaffAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridviewStaffAll.Click

    End Sub

    ''' <summary>
    ''' Mirrors gridviewStaff_FocusedRowChanged. It shows the focused person's roles and, if they
    ''' have defaults, focuses them in gridviewStaff with the highlight on; otherwise it turns the
    ''' highlight off and empties the roles grid.
    ''' </summary>
    Private Sub gridviewStaffAll_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewStaffAll.FocusedRowChanged
        If Not blnViewSet Then
            blnViewSet = True
            If e.FocusedRowHandle > -1 Then

                PopRoleGrid(CType(gridviewStaffAll.GetDataRow(e.FocusedRowHandle)("SYSID"), Long))

                Dim i As Integer = 0
                Dim bFocused As Boolean = False

                lblAssigned.Text = "Roles Assigned To " + gridviewStaffAll.GetDataRow(e.FocusedRowHandle)("Name")

                Do While i < gridviewStaff.RowCount And Not bFocused

                    If gridviewStaffAll.GetDataRow(e.FocusedRowHandle)("SYSID") = gridviewStaff.GetDataRow(i)("staffID") Then

                        bFocused = True
                        SwitchViewFocus(gridviewStaff, True)

                        FocusRow(gridviewStaff, gridviewStaff.FocusedRowHandle, i)
                    Else
                        i += 1
                    End If

                Loop

                ' Not finding the person in gridviewStaff means they have no default rows, so the
                ' highlight is dropped and the roles grid cleared.
                If Not bFocused Then
                    SwitchViewFocus(gridviewStaff, False)
                    PopRoleGrid(-1)
                End If
            Else
                SwitchViewFocus(gridviewStaff, False)
                lblAssigned.Text = ""
                PopRoleGrid(-1)

            End If
            blnViewSet = False
        End If
    End Sub
    ''' <summary>
    ''' Moves focus to iNewRow. When it is already there, focus goes through a neighbouring row and
    ''' back, so it is applied again. For example, old=new=0 sets 1 and then 0, and old=new=3 sets 2
    ''' and then 3.
    ''' </summary>
    Private Sub FocusRow(ByVal myView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal iOldRow As Integer, ByVal iNewRow As Integer)
        If myView.RowCount > 1 Then
            If Not iOldRow = iNewRow Then
                myView.FocusedRowHandle = iNewRow
            Else
                If iOldRow - 1 < 0 Then
                    myView.FocusedRowHandle = iOldRow + 1
                    myView.FocusedRowHandle = iNewRow
                Else
                    myView.FocusedRowHandle = iOldRow - 1
                    myView.FocusedRowHandle = iNewRow

                End If
            End If
        Else
            myView.FocusedRowHandle = iNewRow
        End If
    End Sub
    ''' <summary>
    ''' True shows the focused-row highlight with a row rectangle; False hides the highlight and
    ''' shows only a cell rectangle.
    ''' </summary>
    Private Sub SwitchViewFocus(ByVal myView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal bFocus As Boolean)
        myView.OptionsSelection.EnableAppearanceFocusedRow = bFocus
        If Not bFocus Then
            myView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Else
            myView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        End If
    End Sub

    Private Sub gridviewRoles_FocusedRowChanged1(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewRoles.FocusedRowChanged

        ' Shows the customer-specific assignments of the focused default role, or clears the label
        ' when no row is focused.
        If e.FocusedRowHandle >= 0 Then
            PopRoleCustInfo(CType(gridviewRoles.GetDataRow(e.FocusedRowHandle)("sysJobRoles"), Long))

        Else
            lblRolesCust.Text = ""


        End If

    End Sub
    ''' <summary>
    ''' Fills gridRolesCust with every customer-specific assignment of one role. On any error, a
    ''' message box is shown instead.
    ''' </summary>
    Private Sub PopRoleCustInfo(ByVal iRoleID As Long)
        Try

            Dim tbl As DataTable = New DataTable("IndRoles")
            Dim gridSQL As String = "SELECT     agJOBROLES.sJobRole AS [Job Role], s3CUSTOMER.NAME AS Customer, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Assignee, "
            gridSQL += " s3STAFF_1.FORENAME + ' ' + s3STAFF_1.SURNAME AS Escalation"
            gridSQL += " FROM         agJOBROLES INNER JOIN"
            gridSQL += " agCUSTSTAFFASSIGN ON agJOBROLES.sysJobRoles = agCUSTSTAFFASSIGN.iRoleID INNER JOIN"
            gridSQL += " s3CUSTOMER ON agCUSTSTAFFASSIGN.iCustID = s3CUSTOMER.SYSID INNER JOIN"
            gridSQL += " s3STAFF ON agCUSTSTAFFASSIGN.staffID = s3STAFF.SYSID INNER JOIN"
            ' The role and customer filters sit in the last join's ON clause. With all inner
            ' joins, this filters the same way as a WHERE clause. ICUSTID > 0 leaves out the
            ' default rows stored with 0.
            gridSQL += " s3STAFF AS s3STAFF_1 ON agCUSTSTAFFASSIGN.escStaffID = s3STAFF_1.SYSID AND ICUSTID > 0 AND agJOBROLES.sysJOBROLES = " & iRoleID.ToString


            Dim da As New OleDb.OleDbDataAdapter(gridSQL, myDad.myOleConnection)

            da.Fill(tbl)
            gridRolesCust.DataSource = tbl

            lblRolesCust.Text = "Customer Specific Staff Assigned To Role " + gridviewRoles.GetDataRow(gridviewRoles.FocusedRowHandle)("Job Role")
        Catch exc As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error populating the role information.", "Error")
        End Try
    End Sub


    Private Sub gridViewRolesAssigned_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridViewRolesAssigned.FocusedRowChanged
        ' Edit and Remove are enabled only while a role row is focused; otherwise the editors are
        ' cleared.
        If e.FocusedRowHandle >= 0 Then


            PopRoleInfo()

            bttnEditRole.Enabled = True
            bttnRemoveRole.Enabled = True

        Else

            ClearInfo()
            bttnEditRole.Enabled = False
            bttnRemoveRole.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Loads the focused assigned role into the editors: role, escalation staff, checked areas and
    ''' customer type. Any exception is swallowed, leaving the editors as far as they got.
    ''' </summary>
    Private Sub PopRoleInfo()
        Try


            ' rwChildRow is the focused staff row and rwParentRow the focused role row.
            Dim rwChildRow As DataRow = gridviewStaff.GetDataRow(gridviewStaff.FocusedRowHandle)
            Dim rwParentRow As DataRow = gridViewRolesAssigned.GetDataRow(gridViewRolesAssigned.FocusedRowHandle)

            cbRoles.EditValue = rwParentRow("Job Role")
            cbEscStaff.EditValue = rwParentRow("Escalation Staff Member")
            ' This local iCust holds the customer-type ID and is separate from the field of the
            ' same name.
            Dim iCust As Long = (getID("s3CUSTOMERTYPES", "DESCRIPTION", s3GBCode.FixNull(rwParentRow("Customer Type")), "SYSID"))
            ' The role filter picks the focused role's row when one staff member has several
            ' roles for one customer type.
            Dim strArea = GetDataField("agCUSTSTAFFDEFAULT", "sAREA", "STAFFID=" & rwChildRow(0).ToString & " AND iCustType=" & iCust.ToString & " AND iRoleID=" & getID("agJobRoles", "sJobRole", s3GBCode.FixNull(rwParentRow("Job Role")), "sysJobRoles").ToString)
            If Not (strArea Is Nothing) Then
                Dim checkedAreas As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedIndexCollection
                checkedAreas = chklstArea.CheckedIndices
                Do While checkedAreas.Count > 0
                    chklstArea.Items(checkedAreas(0)).CheckState = CheckState.Unchecked
                Loop
                ' The stored list is split on ", ", so "AB, CF" checks the items AB and CF. Codes
                ' not in the list are ignored.
                For Each strCode As String In Split(strArea, ", ")
                    For i As Integer = 0 To chklstArea.ItemCount - 1
                        If chklstArea.Items(i).ToString = strCode Then chklstArea.Items(i).CheckState = CheckState.Checked
                    Next
                Next
            End If
            ' blnChange lets lbCustType_SelectedIndexChanged accept this selection and store it in
            ' the field iCust.
            blnChange = True
            For i As Integer = 0 To lbCustType.ItemCount - 1
                If lbCustType.Items(i) = s3GBCode.FixNull(rwParentRow("Customer Type")) Then lbCustType.SelectedIndex = i
            Next
            blnChange = False
        Catch exc As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Edit mode makes the editors writable and the area list selectable, and locks the grids and
    ''' the Assign button so focus cannot move mid-edit. gridStaff.Enabled also serves as the
    ''' browse-mode flag for lbCustType_SelectedIndexChanged.
    ''' </summary>
    Private Sub EnableDisableInfo(ByVal bEnable As Boolean)
        cbRoles.Properties.ReadOnly = Not bEnable
        cbEscStaff.Properties.ReadOnly = Not bEnable
        'Area List Section
        If bEnable Then
            chklstArea.SelectionMode = System.Windows.Forms.SelectionMode.One
        Else
            chklstArea.SelectionMode = System.Windows.Forms.SelectionMode.None
        End If
        gridStaff.Enabled = Not bEnable
        gridStaffAll.Enabled = Not bEnable
        gridRolesAssigned.Enabled = Not bEnable
        bttnAssign.Enabled = Not bEnable
    End Sub
    Private Sub gridviewStaffAll_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles gridviewStaffAll.SelectionChanged
        ' Edit and Remove are disabled while several staff members are selected.
        If gridviewStaffAll.SelectedRowsCount > 1 Then
            bttnEditRole.Enabled = False
            bttnRemoveRole.Enabled = False
        Else
            bttnEditRole.Enabled = True
            bttnRemoveRole.Enabled = True
        End If
    End Sub

    Private Sub gridviewStaff_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles gridviewStaff.SelectionChanged
        If gridviewStaff.SelectedRowsCount > 1 Then
            bttnEditRole.Enabled = False
            bttnRemoveRole.Enabled = False
        Else
            bttnEditRole.Enabled = True
            bttnRemoveRole.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' In browse mode, a selection made by the user is undone by putting back the stored index. In
    ''' edit mode, or while blnChange is set, the new index is stored. For example, in browse mode
    ''' with iCust 2, clicking index 4 sets the selection back to 2, and the nested event stores 2
    ''' again.
    ''' </summary>
    Private Sub lbCustType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCustType.SelectedIndexChanged
        If gridStaff.Enabled And Not blnChange Then
            blnChange = True
            lbCustType.SelectedIndex = iCust
            blnChange = False
        Else
            iCust = lbCustType.SelectedIndex
        End If
    End Sub
End Class
