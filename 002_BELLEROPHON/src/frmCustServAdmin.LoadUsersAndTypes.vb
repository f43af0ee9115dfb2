' Loads the data for one department, chosen by myDeptID, into the admin form. It fills the
' request-type and sub-type grids, the department's helpdesk users, the staff pick list and the
' department maintenance settings: completion percent, default request type, overdue gauge maximum
' and email footer. frmLoad runs these steps in order and holds blnLoading True until the settings
' and department list are in place. Adding or removing a helpdesk user writes agHELPDESKUSERS and
' then reruns PopUsers, so both user grids are reloaded from the table. The shared fields
' mySQLString and myexec are reused by every query, so each method sets them just before it
' executes.
#Region " Imports "

Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

#End Region

Partial Public Class frmCustServAdmin
    Inherits DevExpress.XtraEditors.XtraForm



    ''' <summary>
    ''' Fills the given list box with the sDESC of each agHELPDESKSUB row whose iMAINID equals
    ''' myChild. Single quotes in myChild are doubled so the value stays inside the quoted literal;
    ''' for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Sub PopList(ByVal mylist As DevExpress.XtraEditors.ListBoxControl, ByVal myChild As String)
        Dim objTypes As New ADODB.Recordset
        mySQLString = "SELECT sDESC FROM agHELPDESKSUB WHERE iMAINID='" & Replace(myChild, "'", "''") & "'"
        objTypes.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
            ADODB.LockTypeEnum.adLockUnspecified)
        ' The list is cleared before the count check, so a main ID with no sub-types leaves the
        ' list empty rather than holding the previous entries.
        mylist.Items.Clear()
        ' The RecordCount test keeps MoveFirst from being called on an empty recordset.
        If objTypes.RecordCount > 0 Then

            objTypes.MoveFirst()
            Do While Not objTypes.EOF
                mylist.Items.Add(s3GBCode.FixNull(objTypes.Fields("sDESC").Value))
                objTypes.MoveNext()
            Loop
        End If
        objTypes.Close()

    End Sub


    ''' <summary>
    ''' The order of steps matters. The type grids are bound before PopDays reads the focused
    ''' sub-type row, and blnLoading is only cleared after the settings and department list are
    ''' loaded. updatelbl and popJobStatus therefore run against a fully populated form.
    ''' </summary>
    Public Sub frmLoad()
        Dim myMaint, mygaugeMax As Object
        Dim myPercent As Double
        Dim mymailfooter As Object
        blnLoading = True
        PopTypeList()
        PopTypeListDays()
        Try
            ' If the sub-type grid has no usable focused row, this lookup throws. The empty Catch
            ' then skips PopDays and lets the rest of the load continue.
            PopDays(GVsubTypes.GetDataRow(GVsubTypes.FocusedRowHandle)("SYSHELPDESKSUB"))
        Catch ex As Exception

        End Try

        PopUsers()
        blnLoaded = True
        myDeptText = Me.GetDataField("s3STAFFDEPARTMENTS", "DEPARTMENT", "SYSID=" & myDeptID.ToString)
        ' With a department named Sales, the label reads "All Sales Users".
        Me.lblUserNames.Text = "All " & myDeptText & " Users"
        mySQLString = "SELECT iPERCENT FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
        myexec.Connection = myDad.myOleConnection
        myexec.CommandText = mySQLString
        txtCompletion.EditValue = s3GBCode.FixNullDbl(myexec.ExecuteScalar)

        mySQLString = "SELECT sDEFREQUEST FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
        myexec.Connection = myDad.myOleConnection
        myexec.CommandText = mySQLString
        myMaint = myexec.ExecuteScalar
        ' A NULL default request type falls back to "Staff" before it is shown in the combo.
        If myMaint Is DBNull.Value Then
            myMaint = "Staff"
        End If
        Me.comboJobType.EditValue = myMaint

        mySQLString = "SELECT iOVERDUEGAUGEMAX FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
        myexec.Connection = myDad.myOleConnection
        myexec.CommandText = mySQLString
        mygaugeMax = myexec.ExecuteScalar
        ' This reads as (mygaugeMax Is Nothing) = False, so the box is only set when ExecuteScalar
        ' returned a row for this department. A NULL column value still passes the test and goes
        ' through FixNullDbl.
        If mygaugeMax Is Nothing = False Then
            txtGaugeMaxVal.EditValue = s3GBCode.FixNullDbl(mygaugeMax).ToString
        End If

        mySQLString = "SELECT sEMAILFOOTER FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
        myexec.Connection = myDad.myOleConnection
        myexec.CommandText = mySQLString
        mymailfooter = myexec.ExecuteScalar
        ' The same test as the gauge value: the footer memo keeps its current text when the
        ' department has no maintenance row.
        If mymailfooter Is Nothing = False Then
            memoMail.Text = s3GBCode.FixNull(mymailfooter)
        End If

        GetDepartmentList()

        blnLoading = False

        updatelbl()

        Me.popJobStatus()
    End Sub

#Region " Helpdesk Users "

    ''' <summary>
    ''' Loads two grids. The first shows this department's helpdesk users from agHELPDESKUSERS. The
    ''' second shows every enabled staff member with a non-zero USERid, built into arrayUsers, which
    ''' is the source AssignUserToDepartment picks from.
    ''' </summary>
    Private Sub PopUsers()
        Dim myUsersData As OleDbDataAdapter
        Dim myUsersDataTable As DataTable
        Dim myUsers As New ADODB.Recordset
        ' The Name column joins forename and surname with a space. ISNULL turns a missing
        ' bCHGESTCOMPDATES into 'False', so the editable column never shows an empty value.
        mySQLString = "SELECT SYSHELPDESKUSERS AS ID, iUSERID, agHELPDESKUSERS.sFORENAME + ' ' + agHELPDESKUSERS.sSURNAME AS [Name], ISNULL(bCHGESTCOMPDATES,'False') AS [Change Est Date] FROM agHELPDESKUSERS WHERE iDEPTID= " & myDeptID.ToString
        myUsersData = New OleDbDataAdapter(mySQLString, myDad.myOleConnection)
        myUsersDataTable = New DataTable("DeptUsers")
        myUsersData.Fill(myUsersDataTable)
        Me.gcDeptUsers.DataSource = myUsersDataTable
        Me.gvDeptUsers.Columns("ID").Visible = False
        Me.gvDeptUsers.Columns("iUSERID").Visible = False
        Me.gvDeptUsers.Columns("Name").Width = 100

        Me.gvDeptUsers.Columns("Change Est Date").Width = 110
        ' Only the column whose Name is colChangeEstDate stays editable; every other column,
        ' including ID and Name, is locked.
        For iAloop = 0 To gvDeptUsers.Columns.Count - 1
            Dim myColName As String = gvDeptUsers.Columns.Item(iAloop).Name
            If gvDeptUsers.Columns.Item(iAloop).Name = "colChangeEstDate" Then
                gvDeptUsers.Columns.Item(iAloop).OptionsColumn.AllowEdit = True
            Else
                gvDeptUsers.Columns.Item(iAloop).OptionsColumn.AllowEdit = False
            End If
        Next

        mySQLString = "SELECT  s3STAFF.STAFFID, s3STAFF.USERid AS USERID, " & _
            "s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFF.DIVISION AS DIVISION, s3STAFF.ROLE, " & _
            " s3STAFFDEPARTMENTS.DEPARTMENT FROM s3STAFF INNER JOIN s3STAFFDEPARTMENTS" & _
            " ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE s3STAFF.USERid<>0 AND " & _
            "ENABLED = 'True' ORDER BY s3STAFF.SURNAME"
        ' arrayUsers is cleared first because PopUsers reruns after each add and remove, and
        ' without this the staff list would gain duplicate entries.
        arrayUsers.Clear()
        myUsers.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
             ADODB.LockTypeEnum.adLockUnspecified)

        If myUsers.RecordCount > 0 Then
            ' If a record fails to convert, the error message is shown and the loop stops. The
            ' records already added stay in arrayUsers and are still bound to the grid.
            Try
                myUsers.MoveFirst()
                Do While Not myUsers.EOF
                    arrayUsers.Add(New UserRecord(s3GBCode.FixNull(myUsers.Fields("STAFFID").Value), s3GBCode.FixNullDbl(myUsers.Fields("USERID").Value), s3GBCode.FixNull(myUsers.Fields("FORENAME").Value), s3GBCode.FixNull(myUsers.Fields("SURNAME").Value), s3GBCode.FixNull(myUsers.Fields("ROLE").Value), s3GBCode.FixNull(myUsers.Fields("DIVISION").Value), s3GBCode.FixNull(myUsers.Fields("DEPARTMENT").Value)))
                    myUsers.MoveNext()
                Loop
            Catch excp As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Populating the Staff Names List.", "Error")
            End Try
        End If
        myUsers.Close()
        gridUsers.DataSource = arrayUsers
        ' The resulting visible order is Forename 1, Surname 2, Division 3, Role 4. StaffID and
        ' UserID are hidden, so the position set for StaffID has no visible effect.
        GridView1.Columns("StaffID").AbsoluteIndex = 4
        GridView1.Columns("StaffID").VisibleIndex = 4
        GridView1.Columns("StaffID").Caption = "Staff ID"
        GridView1.Columns("StaffID").Visible = False
        GridView1.Columns("UserID").Visible = False
        GridView1.Columns("Forename").AbsoluteIndex = 1
        GridView1.Columns("Forename").VisibleIndex = 1
        GridView1.Columns("Forename").Caption = "Forename"
        GridView1.Columns("Surname").AbsoluteIndex = 2
        GridView1.Columns("Surname").VisibleIndex = 2
        GridView1.Columns("Surname").Caption = "Surname"
        GridView1.Columns("Role").AbsoluteIndex = 4
        GridView1.Columns("Role").VisibleIndex = 4
        GridView1.Columns("Role").Caption = "Role"
        GridView1.Columns("Division").AbsoluteIndex = 3
        GridView1.Columns("Division").VisibleIndex = 3
        GridView1.Columns("Division").Caption = "Division"
    End Sub


    ''' <summary>
    ''' Adds the staff member focused in GridView1 to this department. It checks the user's access
    ''' for this button, looks up the staff SYSID and rejects a staff ID already listed for the
    ''' department. It then inserts a row under a new seed ID, with the change-estimate flag set to
    ''' 'False', and reloads both grids.
    ''' </summary>
    Private Sub AssignUserToDepartment(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnAddUser.Click
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name.ToString, myDad.UserId.ToString, False) = False Then Exit Sub
        Dim myUserID, mySYSID As Long
        Dim myStaffID, myRowIndex As String

        Dim myUserRow As UserRecord
        Dim myFName, mySName As String
        Dim myRowUserID As Long
        myRowIndex = Me.GridView1.FocusedRowHandle
        myUserRow = GridView1.GetRow(CInt(myRowIndex))
        ' When no staff row is focused, GetRow yields Nothing and the method does nothing.
        If myUserRow Is Nothing Then Exit Sub
        myFName = myUserRow.Forename.ToString
        mySName = myUserRow.Surname.ToString
        myRowUserID = myUserRow.UserID
        myUserID = CLng(myRowUserID.ToString)
        myStaffID = myUserRow.StaffID.ToString
        mySYSID = s3GBCode.GetDouble("SYSID", "s3STAFF", "STAFFID='" & Replace(myStaffID, "'", "''") & "'", myDad)
        ' GetDataField returns an empty string when no row matches. Any other value means this
        ' staff ID is already a helpdesk user in this department.
        If GetDataField("agHELPDESKUSERS", "SYSHELPDESKUSERS", "sSTAFFID='" & Replace(myStaffID.ToString, "'", "''") & "' AND iDEPTID=" & Me.myDeptID.ToString) <> "" Then
            s3GBCode.cMsgBoxOK("Ok", "The User Has Already Been Added. Please Check and Re-Enter.", "Error")
            Exit Sub
        End If
        'THE INITIAL OPERATION TO INCREMENT SEEDS FOR OFFLINE AND REMOTE DATABASES
        Try
            myNewSYSID = s3GBCode.GetNewSeed(myDad)
            mySQLString = "INSERT INTO agHELPDESKUSERS (SYSHELPDESKUSERS, sFORENAME, sSURNAME, iDEPTID, iUSERID, sSTAFFID,iSTAFFSYSID,bCHGESTCOMPDATES) VALUES (" & _
                myNewSYSID.ToString & ",'" & Replace(myFName, "'", "''") & _
                "','" & Replace(mySName, "'", "''") & "'," & Me.myDeptID.ToString & _
                "," & myUserID.ToString & ",'" & Replace(myStaffID, "'", "''") & _
                "'," & mySYSID.ToString & ",'False')"
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            ' ExecuteScalar is used only to run the INSERT; its result is ignored.
            myexec.ExecuteScalar()
            PopUsers()
        Catch excp As Exception
            ' A failure at any step of the insert, including getting the seed, shows this single
            ' message, and the grids are not reloaded.
            s3GBCode.cMsgBoxOK("Ok", "Error Adding the User.", "Error")
        End Try
    End Sub

    Private Sub RemoveUser(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRemoveUser.Click
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name.ToString, myDad.UserId.ToString, False) = False Then Exit Sub
        ' A negative handle means no data row is focused, so nothing is removed. Otherwise the
        ' hidden ID column of the focused row identifies the record to delete.
        If gvDeptUsers.FocusedRowHandle >= 0 Then
            Me.Remove("agHELPDESKUSERS", "SYSHELPDESKUSERS=" & gvDeptUsers.GetRowCellValue(gvDeptUsers.FocusedRowHandle, "ID").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the rows of myTable that match myWhere after asking for confirmation; a result of 1
    ''' from cMsgBox counts as Yes. Every path, including abort and error, ends in PopUsers, so the
    ''' user grids are always reloaded.
    ''' </summary>
    Private Sub Remove(ByVal myTable As String, ByVal myWhere As String)
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the selected user?", "Please Confirm") = 1 Then
            Try
                mySQLString = "DELETE FROM " & myTable & " WHERE " & myWhere
                myexec.CommandText = mySQLString
                myexec.Connection = myDad.myOleConnection
                myexec.ExecuteScalar()
                s3GBCode.cMsgBoxOK("Ok", "The user was removed.", "Success")
            Catch excp As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error removing the user from the list", "Error")
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", "Delete Aborted.", "Confirmation")
        End If
        PopUsers()
    End Sub

#End Region


    ''' <summary>
    ''' Returns the SYSID of the first s3USER row with this user name. If the query fails, the
    ''' message is shown and myResult keeps its initial 0. A missing user also converts to 0, so
    ''' callers see 0 for both cases.
    ''' </summary>
    Public Function GetUserID(ByVal UserName As String) As Long
        Dim myUserID As New System.Data.OleDb.OleDbCommand
        Dim myResult As Integer
        Try
            myUserID.CommandText = "SELECT TOP 1 SYSID from s3USER WHERE USERNAME='" & Replace(UserName, "'", "''") & "'"
            myUserID.Connection = myDad.myOleConnection
            myResult = myUserID.ExecuteScalar
        Catch excp As Exception
            s3GBCode.cMsgBoxOK("Ok", "User Name Not Found.", "Error")
        End Try
        Return CLng(myResult)
    End Function
    ''' <summary>
    ''' Builds a SELECT of one field from the three parts and returns that field from the first row
    ''' as a string, or an empty string when no row matches. Callers must quote and escape any
    ''' literals in myWhere themselves. This method also overwrites the shared mySQLString.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        Dim objName As New ADODB.Recordset
        Dim myName As String = ""
        mySQLString = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        objName.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
             ADODB.LockTypeEnum.adLockUnspecified)
        If objName.RecordCount > 0 Then
            myName = objName.Fields(myField).Value.ToString
        End If
        objName.Close()
        Return myName
    End Function

#Region " Types "


    ''' <summary>
    ''' Binds this department's request types, ordered by iORDER and then SYSHELPDESKMAIN, to both
    ''' the type grid and listboxRemove, then loads the sub-types of the focused type.
    ''' blnListLoading is True during the rebinding, so PopSubTypes exits at once until the flag is
    ''' cleared.
    ''' </summary>
    Private Sub PopTypeList()
        blnListLoading = True
        myTypeTable = New DataTable("Types")
        Dim myTypeAdaptor As OleDbDataAdapter
        Dim mySQLStringTypes As String

        mySQLStringTypes = _
        "SELECT  SYSHELPDESKMAIN, sDESC, sTYPE as 'Type', iDEPTID, bREQ, iORDER FROM " & _
         " agHELPDESKMAIN WHERE iDEPTID=" & Me.myDeptID.ToString & " ORDER BY iORDER, SYSHELPDESKMAIN"
        myTypeAdaptor = New OleDbDataAdapter(mySQLStringTypes, myDad.myOleConnection)
        myTypeAdaptor.Fill(myTypeTable)
        gridTypes.DataSource = myTypeTable
        If gridviewTypes.Columns.Count > 0 Then
            gridviewTypes.Columns("SYSHELPDESKMAIN").Visible = False
            gridviewTypes.Columns("iDEPTID").Visible = False
            gridviewTypes.Columns("sDESC").Caption = "Name"
            gridviewTypes.Columns("bREQ").Caption = "Required Field"
            gridviewTypes.Columns("iORDER").Visible = False
        End If
        listboxRemove.DataSource = myTypeTable
        listboxRemove.DisplayMember = "sDESC"
        ' The remove button is enabled only while at least one type exists.
        If listboxRemove.ItemCount > 0 Then
            bttnRemove.Enabled = True
        Else
            bttnRemove.Enabled = False
        End If
        blnListLoading = False

        If gridviewTypes.FocusedRowHandle >= 0 Then
            PopSubTypes(gridviewTypes.GetDataRow(gridviewTypes.FocusedRowHandle)("SYSHELPDESKMAIN"))
        Else
            ' With no focused type, 0 is passed as the main ID.
            PopSubTypes(0)
        End If
        Dim myRowCount As Long
        ' NULL bREQ values are written back as False, so every row's required flag holds a
        ' Boolean.
        For myRowCount = 0 To gridviewTypes.RowCount - 1
            If gridviewTypes.GetRowCellValue(myRowCount, "bREQ") Is DBNull.Value Then
                gridviewTypes.SetRowCellValue(myRowCount, "bREQ", False)
            End If
        Next
        bttnEditRenameMain.Text = gridviewTypes.GetRowCellValue(gridviewTypes.FocusedRowHandle, "sDESC")

        ' A focused type of "Text" disables adding, removing and renaming sub-types; any other
        ' type enables them.
        If gridviewTypes.GetRowCellValue(gridviewTypes.FocusedRowHandle, "Type") = "Text" Then
            bttnEditAddSub.Enabled = False
            bttnRemoveSub.Enabled = False
            bttnEditRenameSub.Enabled = False
        Else
            bttnEditAddSub.Enabled = True
            bttnRemoveSub.Enabled = True
            bttnEditRenameSub.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Binds all agHELPDESKSUB columns for the given main ID to the sub-type grid and hides the two
    ''' key columns. It exits without changes while blnListLoading is True.
    ''' </summary>
    Private Sub PopSubTypes(ByVal iMainID As Long)
        Dim mySubData As OleDbDataAdapter
        Dim mySQLStringSubTypes As String
        If blnListLoading = True Then
            Exit Sub
        End If
        mySubTable = New DataTable("Sub Types")
        mySQLStringSubTypes = _
        "SELECT * FROM agHELPDESKSUB WHERE iMAINID=" & iMainID.ToString
        mySubData = New OleDbDataAdapter(mySQLStringSubTypes, myDad.myOleConnection)
        mySubData.Fill(mySubTable)
        gridSubTypes.DataSource = mySubTable
        If gridviewSubTypes.Columns.Count > 0 Then
            gridviewSubTypes.Columns("SYSHELPDESKSUB").Visible = False
            gridviewSubTypes.Columns("iMAINID").Visible = False
            gridviewSubTypes.Columns("sDESC").Caption = "Name"
        End If

    End Sub


    ''' <summary>
    ''' Returns True when sType matches one of the eleven fixed names, ignoring case. For example,
    ''' "status" and "DAYS LEFT" both return True, while "Status2" returns False. The loop stops at
    ''' the first match.
    ''' </summary>
    Private Function ReservedTypeNames(ByVal sType As String) As Boolean
        Dim myCounter As Int16
        Dim myReserved(10) As String
        ReservedTypeNames = False
        myCounter = 0
        myReserved(0) = "Job No"
        myReserved(1) = "Request Type"
        myReserved(2) = "Request From"
        myReserved(3) = "Assigned To"
        myReserved(4) = "Priority"
        myReserved(5) = "Status"
        myReserved(6) = "Days Left"
        myReserved(7) = "Est Comp"
        myReserved(8) = "Last Update"
        myReserved(9) = "Logged By"
        myReserved(10) = "Init Log Date"
        For myCounter = 0 To 10
            If sType.ToUpper = UCase(myReserved(myCounter)) Then
                ReservedTypeNames = True
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' The lookup is limited to the current department, so the same name may exist in another
    ''' department.
    ''' </summary>
    Private Function CheckTypeExists(ByVal sType As String) As Boolean

        'Return TRUE if already exists

        Dim myMainID As Long
        Dim myMainCheck As New System.Data.OleDb.OleDbCommand
        Dim mySQLStringMain As String = ""
        CheckTypeExists = False
        myMainID = 0
        mySQLStringMain = _
        "SELECT TOP 1 SYSHELPDESKMAIN FROM agHELPDESKMAIN WHERE sDESC='" & _
        s3GBCode.CheckString(sType) & "' AND iDEPTID=" & Me.myDeptID.ToString
        myMainCheck.Connection = myDad.myOleConnection
        myMainCheck.CommandText = mySQLStringMain
        Try
            ' When no row matches, or when the query throws and the empty Catch swallows the
            ' error, myMainID stays 0 and the function returns False.
            myMainID = s3GBCode.FixNullInt(myMainCheck.ExecuteScalar)
        Catch excp As Exception
        End Try
        If Not myMainID = 0 Then
            CheckTypeExists = True
        End If

    End Function

#End Region


End Class
