' Runs several admin tabs of the customer service form: department enable flags, the default SLA
' type for a department, and the list of job statuses. Each handler works directly against the
' database through myDad.myOleConnection. Most then ask the parent form, myMum, to reload its
' department list or filters so it sees the change. Job statuses are edited in a grid bound to a
' DataTable loaded by popJobStatus. Rows added there carry the key -1 until btnUpdateStatus
' inserts them, and a status cannot be deleted while any job still uses it. UserRecord holds one
' staff member's identifiers and organisational details.
Imports System.Data.OleDb
Imports DevExpress.XtraTreeList
Partial Public Class frmCustServAdmin
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Immutable once built: every value is set only by the constructor and read back through
    ''' read-only properties.
    ''' </summary>
    Public Class UserRecord
        Private _StaffID As String
        Private _UserID As Long
        Private _Forename As String
        Private _Surname As String
        Private _Role As String
        Private _Division As String
        Private _Department As String

        Public Sub New(ByVal StaffID As String, _
                       ByVal UserID As Long, _
                       ByVal Forename As String, _
                       ByVal Surname As String, _
                       ByVal Role As String, _
                       ByVal Division As String, _
                       ByVal Department As String)

            _StaffID = StaffID
            _UserID = UserID
            _Forename = Forename
            _Surname = Surname
            _Role = Role
            _Division = Division
            _Department = Department
        End Sub

        Public ReadOnly Property StaffID() As String
            Get
                Return _StaffID
            End Get
        End Property

        Public ReadOnly Property UserID() As Long
            Get
                Return _UserID
            End Get
        End Property

        Public ReadOnly Property Forename() As String
            Get
                Return _Forename
            End Get
        End Property

        Public ReadOnly Property Surname() As String
            Get
                Return _Surname
            End Get
        End Property

        Public ReadOnly Property Role() As String
            Get
                Return _Role
            End Get
        End Property

        Public ReadOnly Property Division() As String
            Get
                Return _Division
            End Get
        End Property

        Public ReadOnly Property Department() As String
            Get
                Return _Department
            End Get
        End Property

    End Class

    Private Sub btnSaveDeptChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDeptChanges.Click
        ' Nothing happens unless CanUserAccess allows this form and this button name for the
        ' current user.
        Dim blnAllow As Boolean = CanUserAccess(myDad, Me.Name, CStr(sender.name), myDad.UserId.ToString, False)
        If blnAllow = True Then
            Dim myCom As New OleDbCommand
            myCom.Connection = myDad.myOleConnection
            Dim mySQL As String = ""
            Dim i As Short = 0
            Dim blnCheck As Boolean = True
            Dim blnShow As Boolean = False
            ' Each grid row is written back on its own. The only exception is a row being disabled
            ' while it would leave no department enabled.
            For i = 0 To CShort(deptgridview.RowCount - 1)
                blnCheck = True
                If deptgridview.GetRowCellValue(i, "Department Enabled") = False Then
                    mySQL = "SELECT COUNT (SYSID) FROM s3STAFFDEPARTMENTS WHERE DeptEnabled='True'"
                    myCom.CommandText = mySQL
                    myCom.Parameters.Clear()
                    ' The count is read fresh for each row, so disables already saved earlier in
                    ' this loop are counted. Example: three departments are enabled and the user
                    ' unticks all of them. Rows 0 and 1 see counts of 3 and 2 and are saved. Row 2
                    ' sees 1 and is skipped.
                    If myCom.ExecuteScalar = 1 Then
                        blnCheck = False
                    Else
                        blnCheck = True
                    End If
                End If
                If blnCheck = True Then
                    mySQL = "update s3STAFFDEPARTMENTS set deptenabled = ?"
                    mySQL &= " where SYSID = ?"
                    myCom.CommandText = mySQL
                    myCom.Parameters.Clear()
                    ' The flag is stored as the text form of the grid value, the same form the
                    ' count query compares with 'True'.
                    myCom.Parameters.AddWithValue("@deptenabled", deptgridview.GetRowCellValue(i, "Department Enabled").ToString)
                    myCom.Parameters.AddWithValue("@SYSID", deptgridview.GetRowCellValue(i, "SYSID").ToString)
                    Try
                        ' A failed row is reported and the loop moves on, so one bad row does not
                        ' stop the rows after it.
                        myCom.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "There has been an error saving the changes.", "Error", True, True)

                    End Try
                Else
                    blnShow = True
                End If
            Next
            ' The parent's list is refreshed after every save. The local GetDepartmentList call
            ' runs only when some row was kept enabled.
            myMum.GetDepartmentList()
            If blnShow = True Then
                Call GetDepartmentList()
                cMsgBoxOK("Ok", "Not all departments were disabled as you must have at least 1 department enabled.", "Information", False, False)
            End If
        End If
    End Sub

    Private Sub btnSetDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetDefault.Click
        Dim blnAllow As Boolean = CanUserAccess(myDad, Me.Name, CStr(sender.name), myDad.UserId.ToString, False)
        If blnAllow = True Then
            ' Both the SLA grid and the sub-type grid need a focused data row. A negative handle
            ' means no data row is focused.
            If (GVpriority.FocusedRowHandle < 0) Or (GVsubTypes.FocusedRowHandle < 0) Then
                cMsgBoxOK("Ok", "Please select a type to be set to default and retry", "Error", False, False)
            ElseIf cMsgBox("Yes", "No", "Confirm Change: Set " & GVpriority.GetRowCellValue(GVpriority.FocusedRowHandle, "sDESC").ToString & " as default?", "Please Confirm", False, False) = MsgBoxResult.Ok Then
                Dim myCom As New OleDbCommand
                ' The chosen row is set first, then every other row of the same department is
                ' cleared. Both statements are scoped by myDeptID, so once both succeed the
                ' department has a single default.
                Dim mySql As String = "update aghelpdeskmain set bDefault = 'TRUE' where syshelpdeskmain = ?"
                mySql &= " AND iDEPTID = ?"

                myCom.Connection = myDad.myOleConnection
                myCom.CommandText = mySql
                myCom.Parameters.AddWithValue("@syshelpdeskmain", GVpriority.GetRowCellValue(GVpriority.FocusedRowHandle, "SYSHELPDESKMAIN"))
                myCom.Parameters.AddWithValue("@iDEPTID", myDeptID)
                Try
                    Dim tmp As Integer = myCom.ExecuteScalar
                Catch ex As Exception
                    cMsgBoxOK("OK", "There has been an error saving the changes.", "Error", True, True)
                    ' Leaving here skips the clearing update, so the previous default stays in
                    ' place when the new one could not be set.
                    Exit Sub

                End Try
                Dim myCom1 As New OleDbCommand
                Dim mySql1 As String = "update aghelpdeskmain set bDefault = 'FALSE' where syshelpdeskmain <> ?"
                mySql1 &= " AND iDEPTID = ?"

                myCom1.Connection = myDad.myOleConnection
                myCom1.CommandText = mySql1
                myCom1.Parameters.AddWithValue("@syshelpdeskmain", GVpriority.GetRowCellValue(GVpriority.FocusedRowHandle, "SYSHELPDESKMAIN"))
                myCom1.Parameters.AddWithValue("@iDEPTID", myDeptID)
                Try
                    ' An error from this second update is ignored, and updatelbl still runs.
                    Dim tmp As Integer = myCom1.ExecuteScalar
                Catch ex As Exception

                End Try
                Call updatelbl()
            End If
        End If
    End Sub

    Private Sub treeUsers_AfterDragNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.NodeEventArgs)

    End Sub

    Private Sub treeUsers_BeforeCheckNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.CheckNodeEventArgs)
    End Sub

    Private Sub treeUsers_BeforeDragNode(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.BeforeDragNodeEventArgs)
    End Sub

    Private Sub treeUsers_CustomDrawNodeCell(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.CustomDrawNodeCellEventArgs)

    End Sub

    Private Sub treeUsers_NodeCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.GetCustomNodeCellStyleEventArgs)

    End Sub

    Private Sub txtGaugeMaxVal_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGaugeMaxVal.EditValueChanged
        If blnLoading = False Then
            ' blnLoading suppresses this while values are filled in by code, so the apply button
            ' appears only after a user edit.
            bttnApplyMaint.Visible = True
        End If
    End Sub

    Private Sub gvDeptUsers_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvDeptUsers.RowStyle


    End Sub

    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControl1.SelectedPageChanged
        If e.Page.Name Is Nothing Then

        Else
            Select Case e.Page.Name
                Case "tpageSLA"
                    If GVpriority.RowCount > 0 Then
                        ' The subtype days shown belong to the grid's first row (handle 0), not
                        ' the focused row.
                        Call PopSubTypesDays(GVpriority.GetDataRow(0).Item("SYSHELPDESKMAIN"))
                    End If
            End Select
        End If

    End Sub

    Private Sub XtraTabControl1_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles XtraTabControl1.SelectedPageChanging

    End Sub

    Private Sub gridTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridTypes.Click
        If (gridviewTypes.RowCount > 0) And (gridviewTypes.FocusedRowHandle > -1) Then
            ' A type of kind Text cannot be renamed or removed from here, and any other type
            ' re-enables both buttons. With no focused row, the buttons keep their previous state.
            If gridviewTypes.GetRowCellValue(gridviewTypes.FocusedRowHandle, "Type") = "Text" Then
                bttnEditRenameSub.Enabled = False
                bttnRemoveSub.Enabled = False
            Else
                bttnEditRenameSub.Enabled = True
                bttnRemoveSub.Enabled = True
            End If
        End If
    End Sub

    Private Sub gridSubTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridSubTypes.Click
    End Sub

    Private Sub btnAddStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddStatus.Click
        Dim dtbStatus As DataTable = grdJobStatus.DataSource
        Dim drNewRow As DataRow = dtbStatus.NewRow()
        ' -1 marks a row that is not yet in the database, and btnUpdateStatus turns such rows into
        ' INSERTs. Nothing is saved until then.
        drNewRow.Item("SYSHELPDESKSTATUS") = -1
        drNewRow.Item("Do Not Include") = False
        dtbStatus.Rows.Add(drNewRow)
        grdJobStatus.DataSource = dtbStatus
    End Sub

    Private Function checkStatus(ByVal iStatus As Integer) As Boolean
        Dim myCom As OleDbCommand
        Dim sSQL As String

        sSQL = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE ISTATUS=?"
        myCom = New OleDbCommand(sSQL, myDad.myOleConnection)
        myCom.Parameters.AddWithValue("@ISTATUS", iStatus)
        ' True means no job uses the status, so it may be deleted. Any count above zero returns
        ' False.
        If myCom.ExecuteScalar > 0 Then Return False Else Return True

    End Function

    Private Sub btnDelStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelStatus.Click
        Dim drStatus As DataRow = grdViewJobStatus.GetDataRow(grdViewJobStatus.FocusedRowHandle)
        ' Either nothing is focused or the focused handle is not a data row.
        If drStatus Is Nothing Then Exit Sub
        If checkStatus(drStatus("SYSHELPDESKSTATUS")) Then
            If cMsgBox("Confirm", "Cancel", "Confirm you want to delete job status " & drStatus("Status") & "?", "Confirm Delete", False, False) = MsgBoxResult.Ok Then
                Dim myCom As OleDbCommand
                Dim sSQL As String
                sSQL = "DELETE FROM agHELPDESKSTATUS WHERE SYSHELPDESKSTATUS=?"
                myCom = New OleDbCommand(sSQL, myDad.myOleConnection)
                myCom.Parameters.AddWithValue("@SYSHELPDESKSTATUS", drStatus("SYSHELPDESKSTATUS"))
                myCom.ExecuteScalar()
                ' The database row is deleted before the grid row, and then the parent's filters
                ' are repopulated.
                grdViewJobStatus.DeleteRow(grdViewJobStatus.FocusedRowHandle)
                myMum.PopulateFilters()

            End If
        Else
            cMsgBoxOK("OK", "There are currently jobs in the helpdesk with that job status so this status cannot be removed.", "Cannot Remove Job Status", True, True)

        End If

    End Sub

    Private Sub btnUpdateStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateStatus.Click
        If cMsgBox("Confirm", "Cancel", "Confirm you want to save to your changes?", "Confirm Save Changes", False, False) = MsgBoxResult.Ok Then
            Dim idx As Integer = 0
            Dim lstCommands As New System.Collections.Generic.List(Of OleDbCommand)
            Dim drStatus As DataRow
            ' All commands are built first and run afterwards. Rows with an empty Status are
            ' skipped, so a blank row added with btnAddStatus is never saved.
            For idx = 0 To grdViewJobStatus.RowCount - 1
                drStatus = grdViewJobStatus.GetDataRow(idx)
                If drStatus("Status") <> "" Then
                    Dim myStatusCom As New OleDbCommand()
                    myStatusCom.Connection = myDad.myOleConnection
                    ' A key of -1 means the row came from btnAddStatus, so it is inserted. Any
                    ' other key updates the stored row with that key.
                    If drStatus("SYSHELPDESKSTATUS") = -1 Then
                        myStatusCom.CommandText = "INSERT INTO agHELPDESKSTATUS(sSTATUS,DONOTINCLUDE) VALUES (?,?)"
                        myStatusCom.Parameters.AddWithValue("@sSTATUS", drStatus("Status").ToString)
                        myStatusCom.Parameters.AddWithValue("@DONOTINCLUDE", drStatus("Do Not Include").ToString)
                    Else
                        myStatusCom.CommandText = "UPDATE agHELPDESKSTATUS SET sSTATUS =?, DONOTINCLUDE =? WHERE SYSHELPDESKSTATUS=?"
                        myStatusCom.Parameters.AddWithValue("@sSTATUS", drStatus("Status").ToString)
                        myStatusCom.Parameters.AddWithValue("@DONOTINCLUDE", drStatus("Do Not Include").ToString)
                        myStatusCom.Parameters.AddWithValue("@SYSHELPDESKSTATUS", drStatus("SYSHELPDESKSTATUS"))
                    End If
                    lstCommands.Add(myStatusCom)
                End If
            Next
            If lstCommands.Count > 0 Then
                Try
                    ' The commands run one by one with no transaction. The first failure stops the
                    ' rest and shows one message, and commands that already ran stay saved. In
                    ' that case the grid is not reloaded.
                    For Each myCom As OleDbCommand In lstCommands
                        myCom.ExecuteScalar()
                    Next
                    myMum.PopulateFilters()
                    ' Reloading replaces the -1 keys of inserted rows with their stored keys, so a
                    ' second save updates those rows instead of inserting them again.
                    Call popJobStatus()
                Catch eX As Exception
                    cMsgBoxOK("OK", "There has been an error saving the changes.", "Error", True, True)
                End Try

            End If
        End If

    End Sub

    Private Sub popJobStatus()
        Dim dtbStatus As New DataTable
        Dim daaStatus As OleDbDataAdapter
        ' ISNULL turns a missing DONOTINCLUDE into 'FALSE'. The aliases give the column names that
        ' the other handlers read. The key column stays in the table even though it is hidden in
        ' the view.
        Dim sSQL As String = "SELECT SYSHELPDESKSTATUS, sSTATUS as [Status], ISNULL(DONOTINCLUDE,'FALSE') as [Do Not Include] FROM agHELPDESKSTATUS ORDER BY SYSHELPDESKSTATUS"
        daaStatus = New OleDbDataAdapter(sSQL, myDad.myOleConnection)
        daaStatus.Fill(dtbStatus)
        grdJobStatus.DataSource = dtbStatus
        grdViewJobStatus.Columns("SYSHELPDESKSTATUS").Visible = False
    End Sub
End Class
