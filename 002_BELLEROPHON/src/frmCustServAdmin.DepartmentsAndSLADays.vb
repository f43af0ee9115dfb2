' Administers staff departments and, for the current department (myDeptID), the SLA day targets of
' each help desk type and sub type. PopTypeListDays loads the department's 'List' types into the
' priority grid and then calls PopSubTypesDays for the focused type. PopSubTypesDays fills the sub
' type grid, and PopDays reads the six targets of the focused sub type into the text boxes.
' BtnSaveDays_Click writes those boxes back to agHELPDESKMAINTENANCE as one row per department,
' type and sub type, inserting or updating as needed. blnListLoading is shared state:
' PopTypeListDays sets it while rebinding so that PopSubTypesDays ignores calls made during the
' load.
Imports System.Data.OleDb
Partial Public Class frmCustServAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the department grid from s3STAFFDEPARTMENTS on each call, with the enabled flag
    ''' exposed under the caption 'Department Enabled' that the style and focus handlers below look
    ''' up by name.
    ''' </summary>
    Private Sub GetDepartmentList()
        'This procedure is used to get a list of departments
        'from within the system
        Dim myTableAdapter As OleDbDataAdapter
        Dim myTable As DataTable
        Dim myRS As New ADODB.Recordset
        mySQLString = "SELECT SYSID, DEPARTMENT as 'Department', DeptEnabled as 'Department Enabled' FROM s3STAFFDEPARTMENTS "

        ' Cursor type 1 is the ADO keyset cursor; the recordset is closed at the end of this
        ' procedure.
        myRS.Open(mySQLString, myDad.myConnection, 1)
        myTableAdapter = New OleDbDataAdapter(mySQLString, myDad.myOleConnection)

        myTable = New DataTable("Part types")
        ' The grid is bound to the DataTable filled by the OleDb adapter, not to the ADO
        ' recordset.
        myTableAdapter.Fill(myTable)
        DeptGrid.DataSource = myTable
        ' Hides the key column; if the grid has no SYSID column yet, the error is swallowed and
        ' the grid is still shown.
        Try
            deptgridview.Columns("SYSID").Visible = False
        Catch ex As Exception

        End Try

        myRS.Close()
    End Sub

    Private Sub deptgridview_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles deptgridview.CellValueChanged

    End Sub

    Private Sub deptgridview_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles deptgridview.CellValueChanging

    End Sub

    Private Sub GridView_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles deptgridview.FocusedColumnChanged
        Try
            ' Only the 'Department Enabled' column is made editable: focusing any other column
            ' turns editing off for the whole view. If that column is missing, the lookup throws
            ' and the error is ignored.
            If e.FocusedColumn.ColumnHandle = deptgridview.Columns("Department Enabled").ColumnHandle Then
                deptgridview.OptionsBehavior.Editable = True
            Else
                deptgridview.OptionsBehavior.Editable = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub deptgridview_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles deptgridview.RowCellStyle
        ' Negative row handles (group rows and the new-item row) are excluded by the first test.
        ' Every data row whose enabled flag is True gets a light green background.
        If e.RowHandle >= 0 And sender.GetRowCellValue(e.RowHandle, "Department Enabled") = True Then
            e.Appearance.BackColor = Color.LightGreen
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Refreshes myMum's department list first, then reloads this form's own grid so both show
        ' the same data.
        myMum.GetDepartmentList()

        GetDepartmentList()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim myexec As New OleDbCommand
        Dim mySQLString As String

        myexec.Connection = myDad.myOleConnection
        Dim myLoop As Long
        Dim blnFailed As Boolean = False

        ' Writes the bREQ value of every row in gridviewTypes back by its SYSHELPDESKMAIN key. The
        ' WHERE clause also requires iDEPTID to match myDeptID, so a row of another department
        ' updates nothing.
        For myLoop = 0 To gridviewTypes.RowCount - 1
            mySQLString = "UPDATE agHELPDESKMAIN SET bREQ=?"
            mySQLString &= " WHERE agHELPDESKMAIN.SYSHELPDESKMAIN =? AND iDEPTID=" & myDeptID.ToString
            myexec.CommandText = mySQLString
            myexec.Parameters.Clear()
            ' OleDb parameters are positional, so the two values must be added in the same order
            ' as the two '?' marks: bREQ first, then the key.
            myexec.Parameters.AddWithValue("?", gridviewTypes.GetRowCellValue(myLoop, "bREQ").ToString)
            myexec.Parameters.AddWithValue("?", gridviewTypes.GetRowCellValue(myLoop, "SYSHELPDESKMAIN"))
            Try
                myexec.ExecuteScalar()
            Catch ex As Exception
                ' A failing row only sets the flag and the loop carries on, so the other rows are
                ' still saved and one message is shown at the end.
                blnFailed = True
            End Try
        Next
        If blnFailed Then
            s3GBCode.cMsgBoxOK("OK", "Some rows could not be saved.", "Error", False, False)
        Else
            ' Save is disabled only when every row succeeded. After a partial failure it stays
            ' enabled so the user can retry.
            BtnSave.Enabled = False
        End If

    End Sub
    Private Sub PopTypeListDays()
        'Populate the Main Type Grid
        blnListLoading = True
        myTypeTable = New DataTable("Types")

        Dim myTableAdapter As OleDb.OleDbDataAdapter
        Dim mySQLString As String
        ' Only rows of type 'List' for the current department are loaded, ordered by iORDER and
        ' then by key so rows with equal order keep a stable sequence.
        mySQLString = "SELECT  SYSHELPDESKMAIN, sDESC, sTYPE as 'Type', iDEPTID, bREQ, iORDER " & _
            "FROM  agHELPDESKMAIN " & _
             "WHERE iDEPTID=" & myDeptID.ToString & " and sType ='List'  " & _
            "ORDER BY iORDER, SYSHELPDESKMAIN"

        myTableAdapter = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)


        myTableAdapter.Fill(myTypeTable)

        GCpriority.DataSource = myTypeTable


        ' Columns exist only after the grid has been bound, so the captions and visibility are set
        ' only when the query produced columns.
        If GVpriority.Columns.Count > 0 Then
            GVpriority.Columns("SYSHELPDESKMAIN").Visible = False
            GVpriority.Columns("Type").Visible = False
            GVpriority.Columns("iDEPTID").Visible = False
            GVpriority.Columns("sDESC").Caption = "Name"
            GVpriority.Columns("bREQ").Caption = "Required Field"
            GVpriority.Columns("bREQ").Visible = False
            GVpriority.Columns("iDEPTID").Visible = False
            GVpriority.Columns("iORDER").Visible = False
        End If
        ' The flag is cleared before the explicit sub type load below, otherwise that call would
        ' also be ignored.
        blnListLoading = False

        ' The focused type's sub types are loaded only when both gridviewTypes and the priority
        ' grid have a focused data row. In every other case 0 is passed, so the sub grid is
        ' reloaded for iMAINID 0.
        If gridviewTypes.FocusedRowHandle >= 0 And gridviewTypes.RowCount > 0 Then
            If GVpriority.RowCount > 0 And GVpriority.FocusedRowHandle > -1 Then
                Try
                    ' If reading the focused row fails, the error is ignored and the sub grid
                    ' keeps its previous contents.
                    PopSubTypesDays(GVpriority.GetDataRow(GVpriority.FocusedRowHandle)("SYSHELPDESKMAIN"))
                Catch ex As Exception
                End Try
            Else
                PopSubTypesDays(0)
            End If
        Else
            PopSubTypesDays(0)
        End If
        ' Refreshes the label that shows the department's default type.
        updatelbl()
    End Sub

    ''' <summary>
    ''' Loads every agHELPDESKSUB row whose iMAINID is the given main type key into the sub type
    ''' grid, replacing mySubTable each time.
    ''' </summary>
    Private Sub PopSubTypesDays(ByVal iMainID As Long)
        'populate the sub type grid
        If blnListLoading = False Then

            mySubTable = New DataTable("Sub Types")

            Dim myTableAdapter As OleDb.OleDbDataAdapter
            Dim mySQLString As String
            ' The key is a Long and is concatenated into the SQL as a plain number.
            mySQLString = "SELECT * FROM agHELPDESKSUB WHERE iMAINID=" & iMainID.ToString
            myTableAdapter = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)

            myTableAdapter.Fill(mySubTable)

            GCsubtypes.DataSource = mySubTable

            If GVsubTypes.Columns.Count > 0 Then
                GVsubTypes.Columns("SYSHELPDESKSUB").Visible = False
                GVsubTypes.Columns("iMAINID").Visible = False
                GVsubTypes.Columns("sDESC").Caption = "Name"
            End If

            Dim myexec As New OleDbCommand
            Dim tempsql As String
            Dim myresult As Integer
            tempsql = "select top 1 iasssociateditem from aghelpdeskmain where deptid = '" & myDeptID.ToString & "'"
            myexec.Connection = myDad.myOleConnection
            myexec.CommandText = tempsql
            Try
                ' The scalar result is stored in myresult, and any failure of the query is
                ' ignored.
                myresult = myexec.ExecuteScalar
            Catch ex As Exception
            End Try

            ' Both branches clear all six SLA boxes. After the sub types are reloaded, the targets
            ' stay blank until PopDays runs for a focused sub row.
            If GVsubTypes.FocusedRowHandle >= 0 Then
                txtVlow.Text = ""
                txtLow.Text = ""
                txtMed.Text = ""
                txtHigh.Text = ""
                txtVhigh.Text = ""
                txtUrgent.Text = ""
            Else
                txtVlow.Text = ""
                txtLow.Text = ""
                txtMed.Text = ""
                txtHigh.Text = ""
                txtVhigh.Text = ""
                txtUrgent.Text = ""

            End If

        Else
            Exit Sub
        End If

    End Sub

    Private Sub gvpriority_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GVpriority.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            ' Changing the focused type reloads its sub types. Then, if the sub grid has a focused
            ' row, that row's stored targets are shown.
            PopSubTypesDays(GVpriority.GetDataRow(e.FocusedRowHandle).Item("SYSHELPDESKMAIN"))
            If GVsubTypes.FocusedRowHandle >= 0 Then
                PopDays(GVsubTypes.GetDataRow(GVsubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB"))
            End If
        Else
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Cancel throws away the typed values: it clears the boxes, then re-reads the stored targets
    ''' of the focused sub type, if any.
    ''' </summary>
    Private Sub BtnCancelDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelDays.Click
        txtVlow.Text = ""
        txtLow.Text = ""
        txtMed.Text = ""
        txtHigh.Text = ""
        txtVhigh.Text = ""
        txtUrgent.Text = ""
        If GVsubTypes.FocusedRowHandle >= 0 Then
            PopDays(GVsubTypes.GetDataRow(GVsubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB"))
        End If


        ' Both buttons stay disabled until one of the six boxes is entered again
        ' (GenTxtBox_Enter).
        BtnSaveDays.Enabled = False
        BtnCancelDays.Enabled = False

    End Sub

    Private Sub BtnSaveDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveDays.Click

        ' The form name and the clicked button's name are passed to the access check. When it
        ' returns False, the click does nothing.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.userid.tostring, False) = False Then

        Else

            ' Saving needs a focused sub type, because the target row is keyed by the department,
            ' the focused type and that sub type.
            If GVsubTypes.FocusedRowHandle < 0 Then Exit Sub

            ' All six boxes must pass IsNumeric before any database work. A single invalid box
            ' blocks the whole save and only shows a message.
            If Not IsNumeric(txtVlow.Text) Or Not IsNumeric(txtLow.Text) Or Not IsNumeric(txtMed.Text) Or Not IsNumeric(txtHigh.Text) Or Not IsNumeric(txtVhigh.Text) Or Not IsNumeric(txtUrgent.Text) Then
                s3GBCode.cMsgBoxOK("OK", "Please enter valid numbers for the 6 levels", "Error", False, False)

            Else
                ' Each text is converted to a number and compared with zero. For example, '-1' in
                ' any box rejects the save.
                If txtVlow.Text < 0 Or txtLow.Text < 0 Or txtMed.Text < 0 Or txtHigh.Text < 0 Or txtVhigh.Text < 0 Or txtUrgent.Text < 0 Then
                    s3GBCode.cMsgBoxOK("OK", "Please enter valid numbers for the 6 levels" & Environment.NewLine & _
                                       "Entries must be whole numbers and greater or equal to zero", "Error", False, False)
                Else
                    Dim myresult As Integer = 0
                    Dim myexec As New OleDbCommand
                    'first check if there is a main record here
                    Dim mysql As String
                    mysql = "select syshelpdeskmaintenance from aghelpdeskmaintenance where "
                    mysql &= " ideptid = " & myDeptID.ToString
                    mysql &= "AND ipriorityassociate = '" & gvpriority.getdatarow(gvpriority.focusedrowhandle).item("SYSHELPDESKMAIN").tostring & "' and iassociateditem = '" & gvsubTypes.getdatarow(gvsubTypes.focusedrowhandle).item("SYSHELPDESKSUB").tostring & "' "
                    ' The focused type and sub type keys are also stored in globPriority and
                    ' globSubItem.
                    globPriority = GVpriority.GetDataRow(GVpriority.FocusedRowHandle).Item("SYSHELPDESKMAIN")
                    globSubItem = GVsubTypes.GetDataRow(GVsubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB")
                    myexec.Connection = myDad.myOleConnection
                    myexec.CommandText = mysql
                    Try
                        ' myresult gets the key of an existing maintenance row. A failed lookup is
                        ' treated like a missing row.
                        myresult = myexec.ExecuteScalar
                    Catch ex As Exception
                        myresult = 0
                    End Try

                    ' A result of 0 means no row was found, so a new row is inserted with a fresh
                    ' key from GetNewSeed. Any other value leads to an update of the existing row.
                    If myresult = 0 Then
                        ' create a new here
                        'generate a new seed
                        Dim mySeed As Long
                        mySeed = s3GBCode.GetNewSeed(myDad)
                        mySQLString = "INSERT INTO agHELPDESKMAINTENANCE (SYSHELPDESKMAINTENANCE, iPRIORITYASSOCIATE, iASSOCIATEDITEM, iDEPTID, iverylow, ilow, imedium, ihigh, iveryhigh, iurgent) "
                        ' The key, the type and sub type keys and the department ID are
                        ' concatenated into the VALUES list. Only the six day targets are passed
                        ' as parameters.
                        mySQLString &= "VALUES (" & mySeed.ToString & "," & GVpriority.GetDataRow(GVpriority.FocusedRowHandle).Item("SYSHELPDESKMAIN").ToString & "," & GVsubTypes.GetDataRow(GVsubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB").ToString & "," & myDeptID.ToString & ","
                        mySQLString &= " ?, "
                        mySQLString &= " ?, "
                        mySQLString &= " ?, "
                        mySQLString &= " ?, "
                        mySQLString &= " ?, "
                        mySQLString &= " ?) "
                        Me.myexec.CommandText = mySQLString
                        Me.myexec.Connection = myDad.myOleConnection
                        Me.myexec.Parameters.Clear()
                        ' The parameters are positional and must follow the column order in the
                        ' INSERT: very low, low, medium, high, very high, urgent.
                        Me.myexec.Parameters.AddWithValue("?", txtVlow.Text)
                        Me.myexec.Parameters.AddWithValue("?", txtLow.Text)
                        Me.myexec.Parameters.AddWithValue("?", txtMed.Text)
                        Me.myexec.Parameters.AddWithValue("?", txtHigh.Text)
                        Me.myexec.Parameters.AddWithValue("?", txtVhigh.Text)
                        Me.myexec.Parameters.AddWithValue("?", txtUrgent.Text)
                        Me.myexec.ExecuteNonQuery()
                    Else
                        'Update
                        Dim mysql2 As New OleDbCommand
                        Dim tempsql As String
                        Dim tempresult As Integer
                        tempsql = "Update agHELPDESKMAINTENANCE set "

                        ' The six placeholders follow the same order as the AddWithValue calls
                        ' below.
                        tempsql &= " iverylow = ?, "
                        tempsql &= " ilow = ?, "
                        tempsql &= " imedium = ?, "
                        tempsql &= " ihigh = ?, "
                        tempsql &= " iveryhigh = ?, "
                        tempsql &= " iUrgent = ? "

                        tempsql &= " where ideptid = " & myDeptID.ToString
                        ' The row is located by department, type key and sub type key, the same
                        ' three values the lookup above used.
                        tempsql &= " and ipriorityassociate = '" & gvpriority.getdatarow(gvpriority.focusedrowhandle).item("SYSHELPDESKMAIN").tostring & "' and iassociateditem = '" & gvsubTypes.getdatarow(gvsubTypes.focusedrowhandle).item("SYSHELPDESKSUB").tostring & "' "
                        mysql2.Connection = myDad.myOleConnection
                        mysql2.CommandText = tempsql
                        mysql2.Parameters.AddWithValue("?", txtVlow.Text)
                        mysql2.Parameters.AddWithValue("?", txtLow.Text)
                        mysql2.Parameters.AddWithValue("?", txtMed.Text)
                        mysql2.Parameters.AddWithValue("?", txtHigh.Text)
                        mysql2.Parameters.AddWithValue("?", txtVhigh.Text)
                        mysql2.Parameters.AddWithValue("?", txtUrgent.Text)
                        Try
                            ' Any error from the update is swallowed. The values shown afterwards
                            ' come from the re-read below, so the boxes then show what the
                            ' database holds.
                            tempresult = mysql2.ExecuteScalar
                        Catch ex As Exception

                        End Try

                    End If
                End If
            End If

            ' Reloads the boxes from the database so they show what is now stored, then disables
            ' Save and Cancel until the next edit.
            PopDays(GVsubTypes.GetDataRow(GVsubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB"))

            BtnSaveDays.Enabled = False
            BtnCancelDays.Enabled = False
        End If

    End Sub

    Private Sub GenTxtBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHigh.Enter, txtLow.Enter, txtMed.Enter, txtUrgent.Enter, txtVhigh.Enter, txtVlow.Enter
        ' Entering any of the six boxes is treated as the start of an edit, which enables both
        ' Save and Cancel.
        BtnSaveDays.Enabled = True
        BtnCancelDays.Enabled = True

    End Sub
    ''' <summary>
    ''' Fills the six SLA boxes with the stored targets of one sub type in the current department,
    ''' or clears them when none is stored.
    ''' </summary>
    Private Sub PopDays(ByVal SubID As Long)
        'Populate SLA Targets
        Dim tempRS As New ADODB.Recordset
        ' The join links each maintenance row to its type through iPRIORITYASSOCIATE. The WHERE
        ' clause keeps only rows whose type belongs to myDeptID and whose sub item is SubID.
        mySQLString = "SELECT agHELPDESKMAIN.sDESC AS TYPENAME, agHELPDESKMAIN.iDEPTID AS DEPTID, " & _
            "agHELPDESKMAINTENANCE.iURGENT AS URGENT, agHELPDESKMAINTENANCE.iVERYHIGH AS VERYHIGH, agHELPDESKMAINTENANCE.iHIGH AS HIGH, " & _
            "agHELPDESKMAINTENANCE.iMEDIUM AS MEDIUM, agHELPDESKMAINTENANCE.iLOW AS LOW, " & _
            "agHELPDESKMAINTENANCE.iVERYLOW AS VERYLOW FROM agHELPDESKMAIN RIGHT OUTER JOIN " & _
            "agHELPDESKMAINTENANCE ON agHELPDESKMAIN.SYSHELPDESKMAIN = agHELPDESKMAINTENANCE.iPRIORITYASSOCIATE " & _
            "WHERE agHELPDESKMAIN.iDEPTID=" & myDeptID.ToString & " AND agHELPDESKMAINTENANCE.iASSOCIATEDITEM=" & SubID.ToString
        Try
            tempRS.Open(mySQLString, myDad.myConnection, 1)
            ' Only the first matching record is read. If several types have targets for the same
            ' sub item, the others are not shown.
            If tempRS.RecordCount > 0 Then

                ' Each field is passed through FixNull before being shown, so a null target is
                ' converted before it reaches the box.
                txtUrgent.EditValue = s3GBCode.FixNull(tempRS.Fields("URGENT").Value)
                txtVhigh.EditValue = s3GBCode.FixNull(tempRS.Fields("VERYHIGH").Value)
                txtHigh.EditValue = s3GBCode.FixNull(tempRS.Fields("HIGH").Value)
                txtMed.EditValue = s3GBCode.FixNull(tempRS.Fields("MEDIUM").Value)
                txtLow.EditValue = s3GBCode.FixNull(tempRS.Fields("LOW").Value)
                txtVlow.EditValue = s3GBCode.FixNull(tempRS.Fields("VERYLOW").Value)
            Else
                ' With no stored row, all six boxes are set to Nothing, so the user starts from
                ' blank values.
                txtUrgent.EditValue = Nothing
                txtVhigh.EditValue = Nothing
                txtHigh.EditValue = Nothing
                txtMed.EditValue = Nothing
                txtLow.EditValue = Nothing
                txtVlow.EditValue = Nothing

            End If
            tempRS.Close()

        Catch ex As Exception
            ' Any failure while opening or reading the recordset ends in this message, and the
            ' boxes keep whatever they held before.
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Retrieving the Department Maintenance Information.", "Error", False, False)
        End Try

    End Sub

    Public Function GetNewCustServSeed() As Long
        'This Procedure Creates a New Job Nubmer for the Opportunity
        Try

            Dim myLastNumber As Integer = 0
            Dim myExec As OleDbCommand
            Dim mySQLString As String
            ' Inserts a row stamped with the current date and time, then reads its identity value
            ' as the new number.
            mySQLString = "INSERT INTO agCUSTSERVSEED (dDATE,dTIME) VALUES ('" & Format(Now, "MM/dd/yyyy") & "','" & Format(Now, "HH:mm") & "')"
            myExec = New OleDbCommand(mySQLString, myDad.myOleConnection)
            ' @@IDENTITY returns the last identity value generated on this connection, so it must
            ' run on the same connection right after the insert.
            Dim myExecRS As OleDbCommand = New OleDbCommand("SELECT @@IDENTITY from agCUSTSERVSEED", myDad.myOleConnection)
            myExec.ExecuteScalar()
            myLastNumber = myExecRS.ExecuteScalar
            Dim myExecDELETE As OleDbCommand
            ' Deletes the row with the previous number. For example, a new identity of 1051
            ' deletes row 1050 and returns 1051, so the table keeps only its newest rows.
            myExecDELETE = New OleDbCommand("DELETE FROM agCUSTSERVSEED where iCUSTSEED=" & (myLastNumber - 1).ToString, myDad.myOleConnection)
            myExecDELETE.ExecuteNonQuery()
            GetNewCustServSeed = myLastNumber
        Catch ex As Exception
            ' On any error the function returns the default Long value 0 after showing the
            ' message.
            s3GBCode.cMsgBoxOK("Ok", "Error Generating New Job No.", "Error", False, False)
        End Try

    End Function

    Public Sub updatelbl()
        Dim myexec As New OleDbCommand
        Dim mysql As String
        ' Reads the description of the type flagged bDEFAULT = 'TRUE' for the current department.
        ' If several are flagged, ExecuteScalar returns the first column of the first row.
        mysql = "select sdesc from aghelpdeskmain where bdefault = 'TRUE' AND iDEPTID = " & myDeptID
        myexec.Connection = myDad.myOleConnection
        myexec.CommandText = mysql
        Try
            lbltype.Text = myexec.ExecuteScalar
        Catch ex As Exception
            ' A failing query shows 'No default set' instead of a type name.
            lbltype.Text = "No default set"
        End Try
    End Sub

    Private Sub txtVlow_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVlow.EditValueChanged

    End Sub

    Private Sub txtUrgent_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUrgent.EditValueChanged

    End Sub

    Private Sub SLA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVlow.KeyPress, txtVhigh.KeyPress, txtUrgent.KeyPress, txtMed.KeyPress, txtLow.KeyPress, txtHigh.KeyPress
        ' When the helper returns True, the key press is marked handled and so never reaches the
        ' box. This filter applies to all six SLA boxes.
        If s3GBCode.AllowNumberAnd1DecPoint(e.KeyChar, sender) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub gvDeptUsers_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvDeptUsers.CellValueChanging

    End Sub

    Private Sub gridviewSubTypes_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewSubTypes.FocusedRowChanged
        If e.FocusedRowHandle < 0 Then Exit Sub
        ' Puts the focused sub type's description into the rename box, ready for editing. Negative
        ' handles (no data row) are ignored.
        bttnEditRenameSub.Text = gridviewSubTypes.GetRowCellValue(e.FocusedRowHandle, "sDESC")

    End Sub

    Private Sub GVsubTypes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GVsubTypes.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            ' Moving to another sub type immediately shows its stored targets, discarding any
            ' unsaved values in the boxes.
            PopDays(GVsubTypes.GetDataRow(GVsubTypes.FocusedRowHandle).Item("SYSHELPDESKSUB"))
        Else
            Exit Sub
        End If
    End Sub

    Private Sub BtnSave_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.ClientSizeChanged

    End Sub

    Private Sub bttnEditAddSub_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEditAddSub.EditValueChanged

    End Sub

    Private Sub bttnEditRenameMain_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEditRenameMain.EditValueChanged

    End Sub

    Private Sub btnSaveUserChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveUserChanges.Click

        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.userid.tostring, False) = False Then

        Else
            Dim intLoop As Integer = 0
            Dim mySQLString As String
            ' Writes each department user's 'Change Est Date' value back by its 'ID'. The value is
            ' sent as its string form.
            For intLoop = 0 To gvDeptUsers.RowCount - 1
                Try
                    mySQLString = "UPDATE agHELPDESKUSERS SET bCHGESTCOMPDATES=? WHERE SYSHELPDESKUSERS=?"
                    myexec.CommandText = mySQLString
                    myexec.Connection = myDad.myOleConnection
                    myexec.Parameters.Clear()
                    myexec.Parameters.AddWithValue("?", gvDeptUsers.GetRowCellValue(intLoop, "Change Est Date").ToString)
                    myexec.Parameters.AddWithValue("?", gvDeptUsers.GetRowCellValue(intLoop, "ID"))
                    ' Errors are caught per row, so one failing user does not stop the remaining
                    ' rows, and no message is shown.
                    myexec.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub
End Class
