' Maintains two lookup tables: staff divisions in s3STAFFDIVISIONS and customer types in
' s3CUSTOMERTYPES. Each table has a DevExpress grid and an edit panel. FormStart fills the
' division drop-down and both grids. Focusing a grid row loads that record into the edit controls
' through an ADODB recordset on myDad.myConnection. Add, Update and Remove validate the input, run
' SQL on myDad.myOleConnection and then re-query, so the grids always reflect the database.
' Customer types point at divisions through both DIVISIONID and DIVISIONCODE, and they choose a
' division by name from the combo. For that reason, division changes also refresh the combo, and
' division names must be unique. On load, every control gets a hover-help handler.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils

''' <summary>
''' myDad supplies both database connections and is passed to every shared helper (GetID, GetText,
''' GetNewSeed, ShowHelp, DelUserScreen), so it must be set before FormStart is called. myMum is
''' touched only on disposal.
''' </summary>
Public Class frmCustTypes
    Inherits DevExpress.XtraEditors.XtraForm
    'General Variables
    Public myDad As frmBellerophon
    Public myMum As mySysMenu

#Region " Private Sub frmTrace_Disposed(ByVal ....."

    ''' <summary>
    ''' Each cleanup step has its own empty Try, so a failure clearing myMum.bDiv (for example when
    ''' myMum was never set) still lets DelUserScreen run.
    ''' </summary>
    Private Sub frmCustTypes_Disposed(ByVal sender As System.Object,
                       ByVal e As System.EventArgs) _
                       Handles MyBase.Disposed

        'delete from user screen due to closure
        Try
            myMum.bDiv = False
        Catch ex As Exception

        End Try
        Try
            ' Passes the form's Tag together with myDad and 0 to DelUserScreen, so Tag must hold
            ' whatever value was used to register this screen.
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region " Public Sub FormStart"

    'Form Functions

    Sub FormStart()
        ' The combo is filled first because PopCustTypes sets the focused row, which can raise
        ' FocusedRowChanged and run GetCustDetails, and that writes into cboxCustDivision.
        PopComboDivisions()
        PopDivisions()
        PopCustTypes()
        'hide notes if in crm
        If cnstbHelpDeskVer Or cnstbCRMVer Then
            LabelControl8.Visible = False
            txtNotes.Visible = False
            pTicks.Visible = False
        End If
    End Sub
#End Region
#Region " Private Sub PopDivision"

    ''' <summary>
    ''' Rebinds the division grid from a fresh query, trying to keep the same row position focused
    ''' across the refresh.
    ''' </summary>
    Private Sub PopDivisions()
        Try
            Dim mySQL As String
            Dim FirstRow As Integer
            Dim dtGrid As DataTable
            Dim sdaGrid As OleDb.OleDbDataAdapter
            mySQL = ""
            FirstRow = 0
            ' A negative handle means no data row is focused, so the refresh falls back to row 0.
            ' The position is restored by index, not by ID. For example, if row 3 was focused and
            ' a new name sorts above it, row 3 now shows a different division.
            If GridViewDiv.FocusedRowHandle >= 0 Then
                FirstRow = GridViewDiv.FocusedRowHandle
            End If
            ' The aliases become the grid column names used below and in the FocusedRowChanged and
            ' delete code. ID is hidden but still read from the row.
            mySQL = "SELECT SYSID AS ID, DIVISION AS Division, CODE as Code, DISCOUNT AS Discount "
            mySQL += "FROM s3STAFFDIVISIONS ORDER BY DIVISION ASC"

            ' A new DataTable is built on every call and replaces the previous DataSource, so
            ' nothing carries over from the last fill.
            sdaGrid = New OleDbDataAdapter(mySQL, myDad.myOleConnection)
            dtGrid = New DataTable("Divisions")
            sdaGrid.Fill(dtGrid)
            GridDiv.DataSource = dtGrid

            GridViewDiv.Columns("ID").Visible = False
            GridViewDiv.Columns("Division").Width = 150
            GridViewDiv.Columns("Code").Width = 60
            ' Restoring the focused handle can raise FocusedRowChanged, which reloads that row
            ' into the edit panel through GetDivDetails.
            GridViewDiv.FocusedRowHandle = FirstRow
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating the Divisions List.", "Error")
        End Try
    End Sub
#End Region
#Region "Private Sub PopComboDivisions"

    ''' <summary>
    ''' Fills the division drop-down with division names only. Customer-type code later maps a
    ''' chosen name back to its SYSID and CODE.
    ''' </summary>
    Private Sub PopComboDivisions()
        Try
            Dim mySQL As String
            Dim myREC As New ADODB.Recordset
            mySQL = ""
            mySQL = "SELECT DIVISION "
            mySQL += "FROM s3STAFFDIVISIONS ORDER BY DIVISION ASC"

            ' A static cursor is used so that RecordCount is reliable. Items are cleared first, so
            ' repeated refreshes do not duplicate entries. An empty table leaves the list empty.
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            cboxCustDivision.Properties.Items.Clear()
            If myREC.RecordCount > 0 Then
                myREC.MoveFirst()
                Do While Not myREC.EOF
                    cboxCustDivision.Properties.Items.Add(myREC.Fields("DIVISION").Value)
                    myREC.MoveNext()
                Loop
            End If
            myREC.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating the Divisions Drop Down List.", "Error")
        End Try
    End Sub
#End Region
#Region "Private Sub PopCustTypes"

    ''' <summary>
    ''' Rebinds the customer-type grid with the division name joined in, keeping the focused row
    ''' position the same way PopDivisions does.
    ''' </summary>
    Private Sub PopCustTypes()
        Try
            Dim mySQL As String
            Dim FirstRow As Integer
            Dim dtGrid As DataTable
            Dim sdaGrid As OleDb.OleDbDataAdapter
            mySQL = ""
            FirstRow = 0
            If GridViewCusts.FocusedRowHandle >= 0 Then
                FirstRow = GridViewCusts.FocusedRowHandle
            End If
            mySQL = "SELECT s3CUSTOMERTYPES.SYSID AS ID, s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type], s3CUSTOMERTYPES.CODE AS Code, "
            mySQL += "s3CUSTOMERTYPES.DISCOUNT AS Discount, s3STAFFDIVISIONS.DIVISION AS Division, s3CUSTOMERTYPES.bSOAUTOCALC as [Auto Calc], "
            mySQL += "s3CUSTOMERTYPES.bUSEOUTLETDISC AS [Outlet Disc],s3CUSTOMERTYPES.bUSECREDCHECK as [Credit Limit], s3CUSTOMERTYPES.bLIMITDELDATES as [Limit Del Dates] "
            mySQL += "FROM s3CUSTOMERTYPES LEFT OUTER JOIN "
            ' The LEFT OUTER JOIN keeps customer types whose DIVISIONID matches no division. Their
            ' Division cell comes back null instead of the row disappearing.
            mySQL += "s3STAFFDIVISIONS ON s3CUSTOMERTYPES.DIVISIONID = s3STAFFDIVISIONS.SYSID "
            mySQL += "ORDER BY s3CUSTOMERTYPES.DESCRIPTION"

            sdaGrid = New OleDbDataAdapter(mySQL, myDad.myOleConnection)
            dtGrid = New DataTable("CustTypes")
            sdaGrid.Fill(dtGrid)
            GridCusts.DataSource = dtGrid

            ' Column lookups by alias depend on the exact names in the SELECT above. Renaming an
            ' alias there means changing it here too.
            GridViewCusts.Columns("ID").Visible = False
            GridViewCusts.Columns("Customer Type").Width = 110
            GridViewCusts.Columns("Code").Width = 60
            GridViewCusts.Columns("Discount").Width = 70
            GridViewCusts.Columns("Division").Width = 110
            GridViewCusts.Columns("Auto Calc").Width = 70
            GridViewCusts.Columns("Outlet Disc").Width = 75
            GridViewCusts.Columns("Credit Limit").Width = 75
            GridViewCusts.Columns("Limit Del Dates").Width = 90

            GridViewCusts.FocusedRowHandle = FirstRow
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating the Customer Types List.", "Error")
        End Try
    End Sub
#End Region
#Region " Private Sub GrigDiv_Button"

    Private Sub btnRefreshDiv_Click(ByVal sender As System.Object,
                                   ByVal e As System.EventArgs) Handles btnRefreshDiv.Click
        PopDivisions()
    End Sub

#End Region
#Region " Private Sub GrigCusts_Button"

    Private Sub btnRefreshCusts_Click(ByVal sender As System.Object,
                                     ByVal e As System.EventArgs) Handles btnRefreshCusts.Click
        PopCustTypes()
    End Sub

#End Region
#Region " Private Sub GrigViewDiv_Click"

    Private Sub GridViewDiv_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewDiv.FocusedRowChanged
        ' Handles below zero are skipped because they carry no data row. The hidden ID is read as
        ' text and put straight into the WHERE clause of the detail query.
        If e.FocusedRowHandle >= 0 Then
            GetDivDetails(GridViewDiv.GetRowCellValue(e.FocusedRowHandle, "ID").ToString)
        End If
    End Sub

#End Region
#Region " Private Sub GrigViewCusts_Click"

    Private Sub GridViewCusts_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewCusts.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            GetCustDetails(GridViewCusts.GetRowCellValue(e.FocusedRowHandle, "ID").ToString)
        End If
    End Sub

#End Region

#Region "Private Sub GetDivDetails"

    ''' <summary>
    ''' Loads one division by SYSID into the edit panel. If no row matches, the controls keep
    ''' whatever they showed before.
    ''' </summary>
    Private Sub GetDivDetails(ByVal myID As String)
        Try
            Dim mySQL As String
            Dim myREC As New ADODB.Recordset
            mySQL = ""
            mySQL = "SELECT * FROM s3STAFFDIVISIONS WHERE SYSID=" & myID
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If myREC.RecordCount > 0 Then
                txtDivName.Text = myREC.Fields("DIVISION").Value
                txtDivCode.Text = myREC.Fields("CODE").Value
                ' FixNullDbl is applied only to the discount. The name, code and SYSID are
                ' assigned directly from the fields.
                seDivDisc.Value = FixNullDbl(myREC.Fields("DISCOUNT").Value)
                ' lblDivID records which division was loaded last. Update uses it in its WHERE
                ' clause, and CheckDivData uses it to exclude the current record from the
                ' duplicate checks.
                lblDivID.Text = myREC.Fields("SYSID").Value
            End If
            myREC.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Division Details.", "Error")
        End Try
    End Sub
#End Region
#Region "Private Sub GetCustDetails"

    Private Sub GetCustDetails(ByVal myID As String)
        ' The recordset is declared outside the Try so the Catch can close it if the failure
        ' happens after Open.
        Dim myREC As New ADODB.Recordset
        Try
            Dim mySQL As String
            mySQL = ""
            mySQL = "SELECT * FROM s3CUSTOMERTYPES WHERE SYSID=" & myID
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If myREC.RecordCount > 0 Then
                txtCustName.Text = myREC.Fields("DESCRIPTION").Value
                txtCustCode.Text = myREC.Fields("CODE").Value
                seCustDisc.Value = FixNullDbl(myREC.Fields("DISCOUNT").Value)
                ' The stored DIVISIONID is turned back into a division name with GetText, and that
                ' name is written as the combo's text rather than by selecting an item.
                cboxCustDivision.Text = GetText("DIVISION", "s3STAFFDIVISIONS", "SYSID=" & myREC.Fields("DIVISIONID").Value.ToString, myDad)
                chkboxAutoCalc.Checked = myREC.Fields("bSOAUTOCALC").Value
                chkboxUseOutletDisc.Checked = myREC.Fields("bUSEOUTLETDISC").Value
                chkboxUseCred.Checked = myREC.Fields("bUSECREDCHECK").Value
                chkboxLimitDelDates.Checked = myREC.Fields("bLIMITDELDATES").Value
                chkboxOverRideDisc.Checked = myREC.Fields("bOVERIDEDISC").Value
                chkboxIncAck.Checked = myREC.Fields("bACKCHECK").Value
                ' Colours are stored as ARGB integers (see ToArgb in the add and update code). If
                ' the field is null or fails to convert, the fallback is black text. For example,
                ' the stored value -16777216 converts back to opaque black.
                Try
                    ceFore.Color = Color.FromArgb(myREC.Fields("iFCOL").Value)
                Catch ex As Exception
                    ceFore.Color = Color.Black
                End Try
                ' The same fallback applies to the background, which defaults to white.
                Try
                    ceBack.Color = Color.FromArgb(myREC.Fields("iBCOL").Value)
                Catch ex As Exception
                    ceBack.Color = Color.White
                End Try
                ' The notes box previews the chosen colours. The ceFore and ceBack change handlers
                ' keep this preview in step when the user edits them.
                txtNotes.ForeColor = ceFore.Color
                txtNotes.BackColor = ceBack.Color
                txtNotes.Text = FixNull(myREC.Fields("sTEXT").Value)
                ' lblCustID holds the SYSID of the loaded customer type. Update writes to this
                ' SYSID, and the duplicate checks exclude it.
                lblCustID.Text = myREC.Fields("SYSID").Value
            End If
            myREC.Close()
        Catch ex As Exception
            If myREC.State = ADODB.ObjectStateEnum.adStateOpen Then myREC.Close()
            cMsgBoxOK("Ok", "Error Getting Customer Type Details.", "Error")
        End Try
    End Sub
#End Region
#Region " Private Sub cboxDivision_Click"

    Private Sub cboxCustDivision_ButtonClick(ByVal sender As Object,
                    ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxCustDivision.ButtonClick

    End Sub

    Private Sub cboxCustDivision_ButtonPressed(ByVal sender As Object,
                    ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxCustDivision.ButtonPressed

    End Sub

    Private Sub cboxCustDivision_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxCustDivision.SelectedIndexChanged

    End Sub

#End Region

#Region "Private Sub btnAddNewDiv_Click"

    ''' <summary>
    ''' Validates the division panel in a fixed order: name present, code present, name unique, code
    ''' unique. Each check runs only while bRet is still True, so only the first problem is reported
    ''' and focused.
    ''' </summary>
    Private Function CheckDivData(ByVal bUpdate As Boolean) As Boolean
        Dim bRet As Boolean = True
        Dim myError As String = ""
        Dim myControl As Control = Nothing
        Dim myExtra As String = ""
        Dim myText As String = ""
        If bUpdate Then myText = "Update" Else myText = "Add"
        If bRet Then
            ' Trim makes an all-space entry count as empty.
            If Trim(txtDivName.Text) = "" Then
                bRet = False
                myError = "You must enter a Division Name."
                myControl = txtDivName
            End If
        End If
        If bRet Then
            If Trim(txtDivCode.Text) = "" Then
                bRet = False
                myError = "You must enter a Division Code."
                myControl = txtDivCode
            End If
        End If
        If bRet Then
            ' On update, the current SYSID is excluded so the record does not clash with itself.
            ' For example, updating division 12 with its own name gives DIVISION='…' AND
            ' SYSID<>12, GetID finds nothing, and the check passes.
            If bUpdate Then myExtra = " AND SYSID<>" & lblDivID.Text
            ' A GetID result other than 0 is treated as a match on an existing row.
            If GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(txtDivName.Text) & "'" & myExtra, myDad) <> 0 Then
                bRet = False
                myError = "The Division Name you are trying to " & myText & " already exists. Please check and try again."
                myControl = txtDivName
            End If
        End If
        If bRet Then
            If bUpdate Then myExtra = " AND SYSID<>" & lblDivID.Text
            If GetID("SYSID", "s3STAFFDIVISIONS", "CODE='" & CheckString(txtDivCode.Text) & "'" & myExtra, myDad) <> 0 Then
                bRet = False
                myError = "The Division Code you are trying to " & myText & " already exists. Please check and try again."
                myControl = txtDivCode
            End If
        End If
        ' Every failing branch above sets myControl, so it is never Nothing when focus is moved
        ' here.
        If bRet = False Then
            cMsgBoxOK("Ok", myError, "Data Problem")
            myControl.Focus()
        End If
        CheckDivData = bRet
    End Function

    ''' <summary>
    ''' Inserts a new division with a SYSID taken from GetNewSeed. The key is fixed before the
    ''' INSERT is built, not generated by the database.
    ''' </summary>
    Private Sub btnAddNewDiv_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnAddNewDiv.Click
        If CheckDivData(False) Then
            Dim cmd As New OleDbCommand
            Dim myID As String = GetNewSeed(myDad).ToString
            Dim mySQL As String = "INSERT INTO s3STAFFDIVISIONS (SYSID,DIVISION,CODE,DISCOUNT) VALUES ("
            mySQL += myID & ",'"
            mySQL += CheckString(txtDivName.Text) & "','"
            mySQL += CheckString(txtDivCode.Text) & "',"
            ' The discount is written unquoted as a numeric literal using the spin editor's
            ' ToString.
            mySQL += seDivDisc.Value.ToString & ")"
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = mySQL
            Try
                ' ExecuteScalar is used only to run the statement; its return value is ignored.
                cmd.ExecuteScalar()
                ' The combo is refreshed along with the grid so a new division can be picked for
                ' customer types straight away.
                PopComboDivisions()
                PopDivisions()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Saving the New Division Details.", "Error")
            End Try
        End If
    End Sub

#End Region
#Region "Private Sub btnUpdateDiv_Click"

    Private Sub btnUpdateDiv_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnUpdateDiv.Click
        ' CheckDivData(True) runs the duplicate checks excluding lblDivID, so the update targets
        ' the last loaded division, not necessarily the row focused now.
        If CheckDivData(True) Then
            Dim cmd As New OleDbCommand
            Dim mySQL As String = "UPDATE s3STAFFDIVISIONS SET "
            mySQL += "DIVISION='" & CheckString(txtDivName.Text) & "',"
            mySQL += "CODE='" & CheckString(txtDivCode.Text) & "',"
            mySQL += "DISCOUNT=" & seDivDisc.Value.ToString
            mySQL += " WHERE SYSID=" & lblDivID.Text
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = mySQL
            Try
                cmd.ExecuteScalar()
                PopComboDivisions()
                PopDivisions()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Updating the Division Details.", "Error")
            End Try
        End If
    End Sub
    Private Sub btnClearDiv_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnClearDiv.Click
        ClearDivDetails()
    End Sub

    ''' <summary>
    ''' lblDivID is not reset, so pressing Update after Clear still writes to the division loaded
    ''' before the clear.
    ''' </summary>
    Private Sub ClearDivDetails()
        txtDivName.Text = ""
        txtDivCode.Text = ""
        seDivDisc.Value = 0
        txtDivName.Focus()
    End Sub

#End Region
#Region "Private Function CheckDivDelete() As Boolean"

    ''' <summary>
    ''' Blocks deletion of the focused division while it is referenced by staff, sales outlets or
    ''' customer types. The checks stop at the first hit, and one recordset is reused, opened and
    ''' closed for each query in turn.
    ''' </summary>
    Private Function CheckDivDelete() As Boolean
        Dim bRet As Boolean = True
        Dim myError As String = ""
        Dim myREC As New ADODB.Recordset
        Dim mySQL As String = ""
        If bRet Then
            ' s3STAFF is matched on the division name taken from the grid row, while the two
            ' checks below match on the division's SYSID.
            mySQL = "SELECT TOP 1 * FROM s3STAFF WHERE DIVISION='" & CheckString(GridViewDiv.GetRowCellValue(GridViewDiv.FocusedRowHandle, "Division").ToString) & "'"
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If myREC.RecordCount > 0 Then
                bRet = False
                myError = "The Division cannot be Deleted as it has been assigned to Staff Members."
            End If
            myREC.Close()
        End If
        If bRet Then
            mySQL = "SELECT TOP 1 * FROM s3SALESOUTLETS WHERE DIVISION=" & GridViewDiv.GetRowCellValue(GridViewDiv.FocusedRowHandle, "ID").ToString
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If myREC.RecordCount > 0 Then
                bRet = False
                myError = "The Division cannot be Deleted as it has been assigned to Sales Outlets."
            End If
            myREC.Close()
        End If
        If bRet Then
            mySQL = "SELECT TOP 1 * FROM s3CUSTOMERTYPES WHERE DIVISIONID=" & GridViewDiv.GetRowCellValue(GridViewDiv.FocusedRowHandle, "ID").ToString
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If myREC.RecordCount > 0 Then
                bRet = False
                myError = "The Division cannot be Deleted as it has been assigned to Customer Types."
            End If
            myREC.Close()
        End If
        If bRet = False Then
            cMsgBoxOK("Ok", myError, "Cannot Delete")
        End If
        CheckDivDelete = bRet
    End Function

#End Region
#Region "Private Sub btnRemoveDiv_Click"

    Private Sub btnRemoveDiv_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnRemoveDiv.Click
        ' With no focused data row, nothing happens.
        If GridViewDiv.FocusedRowHandle < 0 Then Exit Sub
        If CheckDivDelete() Then
            ' The delete goes ahead only when cMsgBox returns 1 for the confirmation.
            If cMsgBox("Yes", "No", "Warning: This procedure cannot be Undone. Are you sure you want to Delete the Division from the System?", "Please Confirm") = 1 Then
                Dim cmd As New OleDbCommand
                ' The row to delete comes from the focused grid row's hidden ID, not from
                ' lblDivID.
                Dim mySQL As String = "DELETE FROM s3STAFFDIVISIONS WHERE SYSID=" & GridViewDiv.GetRowCellValue(GridViewDiv.FocusedRowHandle, "ID").ToString
                cmd.Connection = myDad.myOleConnection
                cmd.CommandText = mySQL
                Try
                    cmd.ExecuteScalar()
                    ' The combo is refreshed so the removed name can no longer be chosen for a
                    ' customer type.
                    PopComboDivisions()
                    PopDivisions()
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "There was an Error Deleting the Division Details.", "Error")
                End Try
            End If
        End If
    End Sub

#End Region
#Region "Private Sub btnAddNewCust_Click"

    ''' <summary>
    ''' Validates the customer-type panel in the same first-failure-wins style as CheckDivData. It
    ''' adds two checks: a division must be entered, and that division name must exist in
    ''' s3STAFFDIVISIONS.
    ''' </summary>
    Private Function CheckCustData(ByVal bUpdate As Boolean) As Boolean
        Dim bRet As Boolean = True
        Dim myError As String = ""
        Dim myControl As Control = Nothing
        Dim myExtra As String = ""
        Dim myText As String = ""
        If bUpdate Then myText = "Update" Else myText = "Add"
        If bRet Then
            If Trim(txtCustName.Text) = "" Then
                bRet = False
                myError = "You must enter a Customer Type Name."
                myControl = txtCustName
            End If
        End If
        If bRet Then
            If Trim(txtCustCode.Text) = "" Then
                bRet = False
                myError = "You must enter a Customer Type Code."
                myControl = txtCustCode
            End If
        End If
        If bRet Then
            ' The combo accepts free text, so an entry can be non-empty without being one of the
            ' listed divisions; the last check covers that.
            If Trim(cboxCustDivision.Text) = "" Then
                bRet = False
                myError = "You must choose a Division to Associate with the Customer Type."
                myControl = cboxCustDivision
            End If
        End If
        If bRet Then
            If bUpdate Then myExtra = " AND SYSID<>" & lblCustID.Text
            If GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & CheckString(txtCustName.Text) & "'" & myExtra, myDad) <> 0 Then
                bRet = False
                myError = "The Customer Type Name you are trying to " & myText & " already exists. Please check and try again."
                myControl = txtCustName
            End If
        End If
        If bRet Then
            If bUpdate Then myExtra = " AND SYSID<>" & lblCustID.Text
            If GetID("SYSID", "s3CUSTOMERTYPES", "CODE='" & CheckString(txtCustCode.Text) & "'" & myExtra, myDad) <> 0 Then
                bRet = False
                myError = "The Customer Type Code you are trying to " & myText & " already exists. Please check and try again."
                myControl = txtCustCode
            End If
        End If
        If bRet Then
            ' Here a GetID result of 0 means the typed division name matched no row, which fails
            ' validation. Without this check, the insert and update would store an empty code and
            ' an ID of 0.
            If GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxCustDivision.Text) & "'", myDad) = 0 Then
                bRet = False
                myError = "The Division are trying to " & myText & " for the Customer Type is not valid. Please check and try again."
                myControl = cboxCustDivision
            End If
        End If
        If bRet = False Then
            cMsgBoxOK("Ok", myError, "Data Problem")
            myControl.Focus()
        End If
        CheckCustData = bRet
    End Function

    ''' <summary>
    ''' Inserts a new customer type with a SYSID from GetNewSeed. The division is stored twice: its
    ''' CODE and its SYSID, both looked up by the chosen name.
    ''' </summary>
    Private Sub btnAddNewCust_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnAddNewCust.Click
        If CheckCustData(False) Then
            Dim cmd As New OleDbCommand
            Dim myID As String = GetNewSeed(myDad).ToString
            Dim mySQL As String = "INSERT INTO s3CUSTOMERTYPES (SYSID,CODE,DESCRIPTION,DISCOUNT,DIVISIONCODE,DIVISIONID,bSOAUTOCALC,bUSEOUTLETDISC,"
            mySQL += "bUSECREDCHECK,bLIMITDELDATES,iFCOL,iBCOL,sTEXT,bOVERIDEDISC,bACKCHECK) VALUES ("
            mySQL += myID & ",'"
            mySQL += CheckString(txtCustCode.Text) & "','"
            mySQL += CheckString(txtCustName.Text) & "',"
            mySQL += seCustDisc.Value.ToString & ",'"
            mySQL += GetText("CODE", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxCustDivision.Text) & "'", myDad) & "',"
            mySQL += GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxCustDivision.Text) & "'", myDad).ToString & ",'"
            ' The flags are written as quoted Boolean.ToString text, for example 'True' or
            ' 'False'. GetCustDetails reads the fields back by assigning them to Checked.
            mySQL += chkboxAutoCalc.Checked.ToString & "','"
            mySQL += chkboxUseOutletDisc.Checked.ToString & "','"
            mySQL += chkboxUseCred.Checked.ToString & "','"
            mySQL += chkboxLimitDelDates.Checked.ToString & "',"
            ' Colours are stored as signed ARGB integers. For example, white is written as -1, and
            ' Color.FromArgb(-1) in GetCustDetails restores it.
            mySQL += ceFore.Color.ToArgb.ToString & ","
            mySQL += ceBack.Color.ToArgb.ToString & ",'"
            ' The notes text is saved even when the notes box is hidden in help-desk or CRM
            ' builds.
            mySQL += CheckString(txtNotes.Text) & "','"
            mySQL += chkboxOverRideDisc.Checked.ToString & "','"
            mySQL += chkboxIncAck.Checked.ToString & "')"
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = mySQL
            Try
                cmd.ExecuteScalar()
                ' Only the customer-type grid is refreshed, since no division data changed.
                PopCustTypes()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Saving the New Customer Type Details.", "Error")
            End Try
        End If
    End Sub

#End Region
#Region "Private Sub btnUpdateCust_Click"

    Private Sub btnUpdateCust_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnUpdateCust.Click
        ' Rewrites every column of the customer type whose SYSID is in lblCustID, including a
        ' fresh lookup of DIVISIONCODE and DIVISIONID from the division name.
        If CheckCustData(True) Then
            Dim cmd As New OleDbCommand
            Dim mySQL As String = "UPDATE s3CUSTOMERTYPES SET "
            mySQL += "CODE='" & CheckString(txtCustCode.Text) & "',"
            mySQL += "DESCRIPTION='" & CheckString(txtCustName.Text) & "',"
            mySQL += "DISCOUNT=" & seCustDisc.Value.ToString & ","
            ' DIVISIONCODE is copied from the division at save time, so it keeps the code the
            ' division had when this customer type was last saved.
            mySQL += "DIVISIONCODE='" & GetText("CODE", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxCustDivision.Text) & "'", myDad) & "',"
            mySQL += "DIVISIONID=" & GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxCustDivision.Text) & "'", myDad).ToString & ","
            mySQL += "bSOAUTOCALC='" & chkboxAutoCalc.Checked.ToString & "',"
            mySQL += "bUSEOUTLETDISC='" & chkboxUseOutletDisc.Checked.ToString & "',"
            mySQL += "bUSECREDCHECK='" & chkboxUseCred.Checked.ToString & "',"
            mySQL += "bLIMITDELDATES='" & chkboxLimitDelDates.Checked.ToString & "',"
            mySQL += "iFCOL=" & ceFore.Color.ToArgb.ToString & ","
            mySQL += "iBCOL=" & ceBack.Color.ToArgb.ToString & ","
            mySQL += "sTEXT='" & CheckString(txtNotes.Text) & "',"
            mySQL += "bOVERIDEDISC='" & chkboxOverRideDisc.Checked.ToString & "',"
            mySQL += "bACKCHECK='" & chkboxIncAck.Checked.ToString & "'"
            mySQL += " WHERE SYSID=" & lblCustID.Text
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = mySQL
            Try
                cmd.ExecuteScalar()
                PopCustTypes()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Updating the Customer Type Details.", "Error")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Resets the text, discount, division and flag controls. The colour editors, the notes box and
    ''' lblCustID keep their values, so Update after Clear still targets the previously loaded
    ''' customer type.
    ''' </summary>
    Private Sub ClearCustDetails()
        txtCustName.Text = ""
        txtCustCode.Text = ""
        seCustDisc.Value = 0
        cboxCustDivision.Text = ""
        chkboxAutoCalc.Checked = False
        chkboxUseOutletDisc.Checked = False
        chkboxUseCred.Checked = False
        chkboxOverRideDisc.Checked = False
        chkboxIncAck.Checked = False
        chkboxLimitDelDates.Checked = False
        txtCustName.Focus()
    End Sub
    Private Sub btnClearCust_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnClearCust.Click
        ClearCustDetails()
    End Sub

#End Region
#Region "Private Function CheckCustDelete() As Boolean"

    ''' <summary>
    ''' Blocks deletion while any sales outlet or customer has a TYPE equal to the focused row's
    ''' SYSID. The checks stop at the first reference found.
    ''' </summary>
    Private Function CheckCustDelete() As Boolean
        Dim bRet As Boolean = True
        Dim myError As String = ""
        Dim myREC As New ADODB.Recordset
        Dim mySQL As String = ""
        If bRet Then
            mySQL = "SELECT TOP 1 * FROM s3SALESOUTLETS WHERE TYPE=" & GridViewCusts.GetRowCellValue(GridViewCusts.FocusedRowHandle, "ID").ToString
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If myREC.RecordCount > 0 Then
                bRet = False
                myError = "The Customer Type cannot be Deleted as it has been assigned to Sales Outlets."
            End If
            myREC.Close()
        End If
        If bRet Then
            mySQL = "SELECT TOP 1 * FROM s3CUSTOMER WHERE TYPE=" & GridViewCusts.GetRowCellValue(GridViewCusts.FocusedRowHandle, "ID").ToString
            myREC.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic)
            If myREC.RecordCount > 0 Then
                bRet = False
                myError = "The Customer Type cannot be Deleted as it has been assigned to Customers."
            End If
            myREC.Close()
        End If
        If bRet = False Then
            cMsgBoxOK("Ok", myError, "Cannot Delete")
        End If
        CheckCustDelete = bRet
    End Function

#End Region
#Region "Private Sub btnRemoveCusts_Click"

    Private Sub btnRemoveCusts_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnRemoveCusts.Click
        ' With no focused data row, nothing happens. Otherwise, the reference check, then a
        ' confirmation returning 1, must both pass before the DELETE runs.
        If GridViewCusts.FocusedRowHandle < 0 Then Exit Sub
        If CheckCustDelete() Then
            If cMsgBox("Yes", "No", "Warning: This procedure cannot be Undone. Are you sure you want to Delete the Customer Type from the System?", "Please Confirm") = 1 Then
                Dim cmd As New OleDbCommand
                ' The key comes from the focused row's hidden ID column, not from lblCustID.
                Dim mySQL As String = "DELETE FROM s3CUSTOMERTYPES WHERE SYSID=" & GridViewCusts.GetRowCellValue(GridViewCusts.FocusedRowHandle, "ID").ToString
                cmd.Connection = myDad.myOleConnection
                cmd.CommandText = mySQL
                Try
                    cmd.ExecuteScalar()
                    PopCustTypes()
                Catch ex As Exception
                    Call cMsgBoxOK("Ok", "There was an Error Deleting the Customer Type Details.", "Error")
                End Try
            End If
        End If
    End Sub

#End Region

#Region "Private Sub GridViewCusts_RowCellStyle"

    Private Sub GridViewCusts_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewCusts.RowCellStyle

    End Sub


#End Region
#Region "Private Sub GridViewCusts_RowStyle"

    Private Sub GridViewCusts_RowStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewCusts.RowStyle

    End Sub

#End Region
#Region "Private Sub lblCustID_Click"

    Private Sub lblCustID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCustID.Click

    End Sub

#End Region
#Region "Private Sub GridCusts_Click"

    Private Sub GridCusts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCusts.Click

    End Sub

#End Region

    ''' <summary>
    ''' Gives a live preview of the text colour in the notes box as it is chosen; the next handler
    ''' does the same for the background.
    ''' </summary>
    Private Sub ceFore_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceFore.EditValueChanged
        txtNotes.ForeColor = ceFore.Color
    End Sub
    Private Sub ceBack_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ceBack.EditValueChanged
        txtNotes.BackColor = ceBack.Color
    End Sub
#Region "Private Sub DoHelp"

    'Help and Control General Functions / Subs
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The sender's Text is read late-bound. If the control has no Text or the read fails, the
        ' title falls back to "Help", and an empty Text falls back to "Help" as well.
        Dim myText As String
        Try
            myText = sender.text
        Catch ex As Exception
            myText = "Help"
        End Try

        If myText = "" Then myText = "Help"
        ' Help is looked up by this form's Name and the hovered control's Name, so renaming either
        ' changes which help entry is shown.
        ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)

    End Sub
#End Region
#Region "Private Sub ItterateControls"
    ''' <summary>
    ''' Walks the control tree depth-first. Each container's children are handled before the
    ''' container itself, and every control at every level gets DoHelp on MouseHover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctl As Control
        For Each ctl In ParentCont.Controls
            'include recurse call on itterated control
            If ctl.Controls.Count > 0 Then Call ItterateControls(ctl)

            Try
                ' A failure attaching to one control is ignored so the walk continues with the
                ' rest.
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
#End Region
#Region "Private Sub frmGen_Load"
    ''' <summary>
    ''' The help handlers are attached once, on Load. Controls added to the form later do not get
    ''' them.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
#End Region

End Class
