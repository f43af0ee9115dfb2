' Maintains the s3STOCKTYPES table through a grid and a details panel. A list query fills the
' grid, and focusing a row loads that record into the edit controls. The add, update, delete and
' set-default buttons each write through myDad.myOleConnection and then reload the grid.
' Single-record reads use an ADODB recordset on myDad.myConnection instead. Add and update must
' first pass CheckStockData, and delete is refused while products still refer to the type. myDad
' must be assigned before FormStart or any button runs, because every query reads its connections.
Option Explicit On 

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Public Class frmStockTypes

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Owner whose myOleConnection and myConnection carry every query here; it is also handed to
    ''' GetNewSeed and ShowHelp.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Used only to clear bStockTypes when this form is disposed.
    ''' </summary>
    Public myMum As frmBellerophon

    Private Sub frmStockTypes_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        ' Wrapped so that a form opened without myMum set does not raise while being disposed.
        Try
            myMum.bStockTypes = False
        Catch myError As Exception
        End Try

    End Sub

#Region " Initialisation "

    ''' <summary>
    ''' Entry point for the caller after myDad is set; Load does not fill the grid, so nothing is
    ''' listed until this runs.
    ''' </summary>
    Public Sub FormStart()

        PopStockTypes()

    End Sub

    ''' <summary>
    ''' Re-queries the table and keeps the focused position, picking up changes made elsewhere.
    ''' </summary>
    Private Sub btnRefreshDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        PopStockTypes()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the table and restores the focused row by handle, not by ID. Example:
    ''' with handle 3 focused, adding a code that sorts before it leaves handle 3 on the type that
    ''' was previously at handle 2.
    ''' </summary>
    Private Sub PopStockTypes()

        ' Remember the focused row handle

        Dim mySelRowHandle As Integer = 0
        ' Guarded so that an unreadable handle before the first fill simply leaves 0.
        Try
            mySelRowHandle = GridViewStockTypes.FocusedRowHandle
        Catch ex As Exception
        End Try

        Try
            Dim mySQL As String = ""

            ' The aliases become grid captions; ID and DEFTYPE are also looked up by name in the
            ' selection, delete, default and row-style code. ISNULL turns a missing default flag
            ' into 'False', so RowStyle always has a value to compare.
            mySQL = "SELECT SYSID AS ID, sTYPECODE AS [Type Code], sTYPEDESC AS [Desc], bSPLITSOQTYS AS [Split], bPIECES AS [Cut Pieces], "
            mySQL = mySQL & "bINCINCAPACITY AS [Capacity], bBACKFLUSHTYPE AS [Non Stocked], bCOLLECTIONSET AS [Collection], bPICKEDTYPE AS [Picked], ISNULL(bDEFTYPE,'False') AS DEFTYPE, "
            mySQL = mySQL & "bADDNONBOM AS [Non BOM] "
            mySQL = mySQL & "FROM s3STOCKTYPES "
            mySQL = mySQL & "ORDER BY [Type Code]"

            Dim AdaptInits As OleDb.OleDbDataAdapter
            Dim tblInits As DataTable

            AdaptInits = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            tblInits = New DataTable("StockTypes")

            AdaptInits.Fill(tblInits)

            GridStockTypes.DataSource = tblInits

            ' Widths are set by index: 0 is the hidden ID, 1 is Type Code and 2 is Desc, following
            ' the SELECT order.
            GridViewStockTypes.Columns("ID").Visible = False
            GridViewStockTypes.Columns("DEFTYPE").Visible = False
            GridViewStockTypes.Columns(1).Width = 75
            GridViewStockTypes.Columns(2).Width = 100

            ' Restore the focused row handle

            GridViewStockTypes.FocusedRowHandle = mySelRowHandle

        Catch ex As Exception
            ' On any failure the user sees one generic message, and the grid keeps whatever it
            ' showed before.
            cMsgBoxOK("Ok", "Error Populating the Stock Types List.", "Error", False, False)
        End Try

    End Sub

#End Region

#Region " Selection Changed "

    ''' <summary>
    ''' Negative handles mean no data row is focused, so nothing is loaded. Refills that move the
    ''' focus also pass through here and reload the details.
    ''' </summary>
    Private Sub GridViewStockTypes_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewStockTypes.FocusedRowChanged

        If e.FocusedRowHandle >= 0 Then
            GetStockTypeDetails(GridViewStockTypes.GetRowCellValue(e.FocusedRowHandle, "ID").ToString)
        End If

    End Sub

#End Region

#Region " Details Display "

    ''' <summary>
    ''' Loads one row into the edit controls. txtOldCode keeps the loaded code so btnUpdate can
    ''' detect a code change. lblStockTypeID keeps the SYSID that the update and duplicate checks
    ''' use. The flags and levels go through FixNullBool and FixNullInt, but the code and
    ''' description are assigned directly, so a null in either ends up in the catch with the
    ''' controls only partly filled.
    ''' </summary>
    Private Sub GetStockTypeDetails(ByVal myID As String)

        Try
            Dim mySQL As String = ""
            Dim myADO As New ADODB.Recordset

            mySQL = "SELECT * FROM s3STOCKTYPES WHERE SYSID=" & myID
            ' A keyset cursor makes RecordCount return the real count, which the check below
            ' relies on.
            myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If myADO.RecordCount > 0 Then
                txtCode.Text = myADO.Fields("sTYPECODE").Value
                txtOldCode.Text = myADO.Fields("sTYPECODE").Value
                txtDesc.Text = myADO.Fields("sTYPEDESC").Value
                chkboxSplit.Checked = FixNullBool(myADO.Fields("bSPLITSOQTYS").Value)
                chkboxPieces.Checked = FixNullBool(myADO.Fields("bPIECES").Value)
                chkboxIncInCap.Checked = FixNullBool(myADO.Fields("bINCINCAPACITY").Value)
                chkboxBackFlush.Checked = FixNullBool(myADO.Fields("bBACKFLUSHTYPE").Value)
                chkboxCollSet.Checked = FixNullBool(myADO.Fields("bCOLLECTIONSET").Value)
                chkboxPicked.Checked = FixNullBool(myADO.Fields("bPICKEDTYPE").Value)
                chkboxNonBOM.Checked = FixNullBool(myADO.Fields("bADDNONBOM").Value)
                seColMax.Value = CDec(FixNullInt(myADO.Fields("iCOLMAXLVL").Value))
                seColMin.Value = CDec(FixNullInt(myADO.Fields("iCOLMINLVL").Value))
                seRangeMax.Value = CDec(FixNullInt(myADO.Fields("iRANGEMAXLVL").Value))
                seRangeMin.Value = CDec(FixNullInt(myADO.Fields("iRANGEMINLVL").Value))

                lblStockTypeID.Text = myADO.Fields("SYSID").Value
            End If

            myADO.Close()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Stock Type Details.", "Error", False, False)
        End Try

    End Sub

#End Region

#Region " Key & Value Validation "

    Private Sub txtCode_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.EditValueChanged

    End Sub

    ''' <summary>
    ''' Lets through only numeric characters, backspace (8) and character 46. Every other key is
    ''' marked handled and never reaches the box.
    ''' </summary>
    Private Sub txtCode_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCode.KeyPress

        If Not Char.IsNumber(e.KeyChar) AndAlso Asc(e.KeyChar) <> 8 AndAlso Asc(e.KeyChar) <> 46 Then
            e.Handled = True
        End If

    End Sub

#End Region

#Region " Clear Details "

    ''' <summary>
    ''' Resets the inputs to their defaults: column levels 250 and 0, range levels 1 and 0.
    ''' lblStockTypeID and txtOldCode are left alone, so Update after Clear still targets the last
    ''' loaded row.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        txtCode.Text = ""
        txtDesc.Text = ""
        chkboxSplit.Checked = False
        chkboxPieces.Checked = False
        chkboxIncInCap.Checked = False
        chkboxBackFlush.Checked = False
        chkboxCollSet.Checked = False
        chkboxPicked.Checked = False
        chkboxNonBOM.Checked = False

        seColMax.Value = CDec(250)
        seColMin.Value = CDec(0)

        seRangeMax.Value = CDec(1)
        seRangeMin.Value = CDec(0)


        txtCode.Focus()

    End Sub

#End Region

#Region " Stock Type Details "


    ''' <summary>
    ''' Validates without a SYSID exclusion, then inserts with an ID from GetNewSeed and an empty
    ''' sCOSTTYPE. The 13 placeholders are bound by position, so the AddWithValue calls must follow
    ''' the column list order. bDEFTYPE is left unset and shows as not default through the ISNULL in
    ''' the list query.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click

        If CheckStockData(False) = False Then Exit Sub

        Dim myOleCmd As New OleDb.OleDbCommand
        Dim myNewTypeID As String = GetNewSeed(myDad).ToString

        Dim mySQL As String = "INSERT INTO s3STOCKTYPES (SYSID,sTYPECODE,sTYPEDESC,sCOSTTYPE,bSPLITSOQTYS,bPIECES,bINCINCAPACITY,bBACKFLUSHTYPE,"
        mySQL = mySQL & "bCOLLECTIONSET,bPICKEDTYPE,bADDNONBOM,iCOLMAXLVL,iCOLMINLVL,iRANGEMAXLVL,iRANGEMINLVL) VALUES ("
        mySQL = mySQL & myNewTypeID & ",?,?,'',?,?,?,?,?,?,?,?,?,?,?)"

        myOleCmd.Connection = myDad.myOleConnection
        myOleCmd.CommandText = mySQL

        myOleCmd.Parameters.AddWithValue("@sTYPECODE", txtCode.Text)
        myOleCmd.Parameters.AddWithValue("@sTYPEDESC", txtDesc.Text)
        ' Flags are stored as the strings "True" and "False", the same form the set-default code
        ' writes.
        myOleCmd.Parameters.AddWithValue("@bSPLITSOQTYS", chkboxSplit.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bPIECES", chkboxPieces.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bINCINCAPACITY", chkboxIncInCap.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bBACKFLUSHTYPE", chkboxBackFlush.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bCOLLECTIONSET", chkboxCollSet.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bPICKEDTYPE", chkboxPicked.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bADDNONBOM", chkboxNonBOM.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@iCOLMAXLVL", seColMax.Value)
        myOleCmd.Parameters.AddWithValue("@iCOLMINLVL", seColMin.Value)
        myOleCmd.Parameters.AddWithValue("@iRANGEMAXLVL", seRangeMax.Value)
        myOleCmd.Parameters.AddWithValue("@iRANGEMINLVL", seRangeMin.Value)

        Try
            ' The statement returns no rows, so the scalar result is ignored; only success or an
            ' exception matters.
            myOleCmd.ExecuteScalar()

            PopStockTypes()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Saving the New Stock Type Details.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Runs its checks in order, and each one is skipped once an earlier one has failed. So only
    ''' the first problem is reported, and its control gets focus. With bUpdate True, the row being
    ''' edited is excluded from the duplicate checks. Example: editing SYSID 7 with an unchanged
    ''' code queries "sTYPECODE=? AND SYSID&lt;&gt;7", counts 0 and passes.
    ''' </summary>
    Private Function CheckStockData(ByVal bUpdate As Boolean) As Boolean

        Dim bReturn As Boolean = True
        Dim myMsg As String = ""
        Dim myControl As Control = Nothing
        Dim myEx As String = ""
        Dim myActText As String = ""

        If bUpdate = True Then
            myActText = "Update"
        Else
            myActText = "Add"
        End If

        ' Check Type Code
        If bReturn = True Then
            If Trim(txtCode.Text) = "" Then
                bReturn = False
                myMsg = "You must enter a Type Code."
                myControl = txtCode
            End If
        End If

        ' Check Type Desc
        If bReturn = True Then
            If Trim(txtDesc.Text) = "" Then
                bReturn = False
                myMsg = "You must enter a Description."
                myControl = txtDesc
            End If
        End If

        ' Check Code
        If bReturn = True Then

            If bUpdate = True Then
                myEx = " AND SYSID<>" & lblStockTypeID.Text
            End If

            ' The blank checks trim the text, but the duplicate lookups pass it as typed, so
            ' matching follows the database's own comparison rules.
            If StockTypeValueExists("sTYPECODE", txtCode.Text, myEx) Then
                bReturn = False
                myMsg = "The Stock Type Code you are trying to " & myActText & " already exists. Please check and try again."
                myControl = txtCode
            End If
        End If

        ' Check Description
        If bReturn = True Then

            If bUpdate = True Then
                myEx = " AND SYSID<>" & lblStockTypeID.Text
            End If

            If StockTypeValueExists("sTYPEDESC", txtDesc.Text, myEx) Then
                bReturn = False
                myMsg = "The Stock Type Description you are trying to " & myActText & " already exists. Please check and try again."
                myControl = txtDesc
            End If
        End If

        ' Every failing branch sets myControl, so it is never Nothing here.
        If bReturn = False Then
            cMsgBoxOK("Ok", myMsg, "Data Problem", False, False)
            myControl.Focus()
        End If

        Return bReturn

    End Function

    ''' <summary>
    ''' The value is bound as a parameter, while the field name and the extra condition are
    ''' concatenated into the SQL. Any error returns False, which the caller treats as no duplicate.
    ''' </summary>
    Private Function StockTypeValueExists(ByVal myField As String, ByVal myValue As String, ByVal myEx As String) As Boolean

        Try
            Dim myOleCmd As New OleDb.OleDbCommand
            myOleCmd.Connection = myDad.myOleConnection
            myOleCmd.CommandText = "SELECT COUNT(*) FROM s3STOCKTYPES WHERE " & myField & "=?" & myEx
            myOleCmd.Parameters.AddWithValue("@" & myField, myValue)
            Return CInt(myOleCmd.ExecuteScalar()) <> 0
        Catch ex As Exception
            Return False
        End Try

    End Function

#Region " Update Type "

    ''' <summary>
    ''' A changed code needs an extra confirmation; a cMsgBox result of 1 is taken as yes. An
    ''' unchanged code saves straight away.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim bOKToUpdate As Boolean = CheckStockData(True)

        If bOKToUpdate = True Then
            Dim bWarnChangedCode As Boolean = False

            ' Check if we have changed the code

            If txtCode.Text <> txtOldCode.Text Then
                bWarnChangedCode = True
            End If

            If bWarnChangedCode = True Then

                If cMsgBox("Yes", "No", "WARNING!: Changing the Stock Type Code may affect the functionality of key areas of the system. Are you sure you want to continue?", "Please Confirm", False, False) = 1 Then
                    UpdateDetails()
                End If
            Else
                UpdateDetails()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes every edited field to the row in lblStockTypeID, binding parameters in the same order
    ''' as the SET list. bDEFTYPE is not touched, so the default survives an edit.
    ''' </summary>
    Private Sub UpdateDetails()

        Dim myOleCmd As New OleDb.OleDbCommand

        Dim mySQL As String = "UPDATE s3STOCKTYPES SET "
        mySQL = mySQL & "sTYPECODE=?,"
        mySQL = mySQL & "sTYPEDESC=?,"
        mySQL = mySQL & "bSPLITSOQTYS=?,"
        mySQL = mySQL & "bPIECES=?,"
        mySQL = mySQL & "bINCINCAPACITY=?,"
        mySQL = mySQL & "bBACKFLUSHTYPE=?,"
        mySQL = mySQL & "bCOLLECTIONSET=?,"
        mySQL = mySQL & "bPICKEDTYPE=?,"
        mySQL = mySQL & "bADDNONBOM=?,"
        mySQL = mySQL & "iCOLMAXLVL=?,"
        mySQL = mySQL & "iCOLMINLVL=?,"
        mySQL = mySQL & "iRANGEMAXLVL=?,"
        mySQL = mySQL & "iRANGEMINLVL=?"

        mySQL = mySQL & " WHERE SYSID = " & lblStockTypeID.Text

        myOleCmd.Connection = myDad.myOleConnection
        myOleCmd.CommandText = mySQL

        myOleCmd.Parameters.AddWithValue("@sTYPECODE", txtCode.Text)
        myOleCmd.Parameters.AddWithValue("@sTYPEDESC", txtDesc.Text)
        myOleCmd.Parameters.AddWithValue("@bSPLITSOQTYS", chkboxSplit.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bPIECES", chkboxPieces.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bINCINCAPACITY", chkboxIncInCap.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bBACKFLUSHTYPE", chkboxBackFlush.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bCOLLECTIONSET", chkboxCollSet.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bPICKEDTYPE", chkboxPicked.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@bADDNONBOM", chkboxNonBOM.Checked.ToString)
        myOleCmd.Parameters.AddWithValue("@iCOLMAXLVL", seColMax.Value)
        myOleCmd.Parameters.AddWithValue("@iCOLMINLVL", seColMin.Value)
        myOleCmd.Parameters.AddWithValue("@iRANGEMAXLVL", seRangeMax.Value)
        myOleCmd.Parameters.AddWithValue("@iRANGEMINLVL", seRangeMin.Value)

        Try
            myOleCmd.ExecuteScalar()

            PopStockTypes()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Updating the Stock Type Details.", "Error", False, False)
        End Try

    End Sub

#End Region

#Region " Delete Type "

    ''' <summary>
    ''' Deletes the grid's focused row, not the row in lblStockTypeID. It first checks product usage
    ''' and then asks for confirmation, where a result of 1 proceeds.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        If GridViewStockTypes.FocusedRowHandle < 0 Then Exit Sub

        ' Check related records before deleting

        If CheckTypeDelete() = False Then Exit Sub

        If cMsgBox("Yes", "No", "Warning: This procedure cannot be Undone. Are you sure you want to Delete the Stock Type from the System?", "Please Confirm", False, False) = 1 Then
            Dim myOleCmd As New OleDb.OleDbCommand

            Dim mySQL As String = "DELETE FROM s3STOCKTYPES WHERE SYSID=" & GridViewStockTypes.GetRowCellValue(GridViewStockTypes.FocusedRowHandle, "ID").ToString

            myOleCmd.Connection = myDad.myOleConnection
            myOleCmd.CommandText = mySQL

            Try
                myOleCmd.ExecuteScalar()

                PopStockTypes()

            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Deleting the Customer Type Details.", "Error", False, False)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Refuses deletion when any s3STOCKDESCRIPTION row has this SYSID in sSTOCKTYPE. TOP 1 is
    ''' enough because only existence matters.
    ''' </summary>
    Private Function CheckTypeDelete() As Boolean

        Dim bReturn As Boolean = True
        Dim mySQL As String = ""
        Dim myADO As New ADODB.Recordset
        Dim myMsg As String = ""

        ' Check if the stock type has been used on any products

        If bReturn = True Then

            mySQL = "SELECT TOP 1 * FROM s3STOCKDESCRIPTION WHERE sSTOCKTYPE=" & GridViewStockTypes.GetRowCellValue(GridViewStockTypes.FocusedRowHandle, "ID").ToString
            myADO.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If myADO.RecordCount > 0 Then
                bReturn = False
                myMsg = "The Stock Type cannot be Deleted as it has been assigned to Products."
            End If

            myADO.Close()

        End If

        If bReturn = False Then
            cMsgBoxOK("Ok", myMsg, "Cannot Delete", False, False)
        End If

        Return bReturn

    End Function

#End Region

#End Region

#Region "Help Routine "

    ''' <summary>
    ''' sender is read late-bound for its text and Name. A control with no readable text, or empty
    ''' text, gets "Help" as its tip title.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim myTipText As String

        Try
            myTipText = sender.text
        Catch eError As Exception
            myTipText = "Help"
        End Try

        If myTipText = "" Then
            myTipText = "Help"
        End If

        ShowHelp(Me.Name, sender.Name, myDad, myTipText, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to MouseHover on every control,
    ''' containers included. It runs once on Load; running it again would attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim myControl As Control
        For Each myControl In ParentCont.Controls

            If myControl.Controls.Count > 0 Then
                ItterateControls(myControl)
            End If

            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch myError As Exception
            End Try

        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub

#End Region

    ''' <summary>
    ''' Sends two statements in one batch: mark the focused row as default, then clear every other
    ''' row. Afterwards exactly one row carries 'True'. The grid reload then repaints the yellow
    ''' highlight.
    ''' </summary>
    Private Sub btnSetAsDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAsDef.Click

        Dim mySQL As String = ""
        Dim myOleCmd As New OleDb.OleDbCommand

        If GridViewStockTypes.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        mySQL = "UPDATE s3STOCKTYPES SET bDEFTYPE='True' WHERE SYSID=" & GridViewStockTypes.GetRowCellValue(GridViewStockTypes.FocusedRowHandle, "ID").ToString & ";"
        mySQL = mySQL & "UPDATE s3STOCKTYPES SET bDEFTYPE='False' WHERE SYSID<>" & GridViewStockTypes.GetRowCellValue(GridViewStockTypes.FocusedRowHandle, "ID").ToString

        myOleCmd.CommandText = mySQL
        myOleCmd.Connection = myDad.myOleConnection

        Try
            myOleCmd.ExecuteScalar()

            PopStockTypes()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error setting the stock type as default.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Paints the default type's row yellow. DEFTYPE holds 'True' or 'False', and the loose
    ''' comparison converts it. Any error leaves the row with its normal look.
    ''' </summary>
    Private Sub GridViewStockTypes_RowStyle(ByVal sender As Object, ByVal e As RowStyleEventArgs) Handles GridViewStockTypes.RowStyle

        Try
            If GridViewStockTypes.GetRowCellValue(e.RowHandle, "DEFTYPE") = True Then
                e.Appearance.BackColor = Color.Yellow
            End If
        Catch myError As Exception
        End Try

    End Sub

End Class
