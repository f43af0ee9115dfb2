''' <summary>
''' Maintains promotional codes: a list grid of all agPROMOCODES rows, an editor panel for one code,
''' and the agPROMOPRODS rows that say which products a code applies to. FormStart fills the list,
''' the product type checklist and the supplier combo. Focusing a list row loads that code into the
''' editor through GetPromoDetails, which stores its key in lblID. Add and Update both validate
''' through DataOK, write the header row with positional OleDb parameters, then rebuild the product
''' rows with AddPromoProds from either the ticked types or the entered stock codes, depending on
''' rgPromoType. myDad supplies both database connections and the user ID, so it must be set before
''' FormStart runs.
''' </summary>
Public Class frmPromoCodes

    ''' <summary>
    ''' Owning form: every query here uses its myConnection (ADODB) or myOleConnection (OleDb), and
    ''' its UserId stamps inserts and updates.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Calling sales order form; it is touched only on dispose, where its bPromoCodes flag is
    ''' cleared.
    ''' </summary>
    Public myMum As frmSalesOrds

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure on myMum does not stop the screen being
    ''' deregistered through DelUserScreen.
    ''' </summary>
    Private Sub frmPromoCodes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try : myMum.bPromoCodes = False : Catch ex As Exception : End Try
        Try : s3GBCode.DelUserScreen(Me.Tag, myDad, 0) : Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Needs myDad set first. Builds the two-column table behind the product code grid, with ID
    ''' hidden, then loads the code list and product types. If the list has rows, types are ticked
    ''' from the focused code's stored products; otherwise all types start unticked.
    ''' </summary>
    Sub FormStart()

        Dim myDT As New DataTable("Codes"), myDC As DataColumn
        myDC = New DataColumn("Code")
        myDC.DataType = GetType(System.String)
        myDT.Columns.Add(myDC)
        Dim myDC2 As New DataColumn("ID")
        myDC.DataType = GetType(System.String)
        myDT.Columns.Add(myDC2)
        Me.GridProdCodes.DataSource = myDT
        Me.GridViewProdCodes.Columns.Item("ID").Visible = False

        Me.deStart.DateTime = Now : Me.deStart.DateTime = Now
        Call PopPromoCodes()
        If Me.GridViewCodes.RowCount > 0 Then
            Call PopProdTypes(True, Me.GridViewCodes.GetRowCellValue(Me.GridViewCodes.FocusedRowHandle, "ID").ToString)
        Else
            Call PopProdTypes(False)
        End If
        Call PopSuppliers()

    End Sub

    Private Sub PopPromoCodes()

        ' An empty table is bound first and the view's columns are cleared, so the grid
        ' regenerates its columns from the new query instead of keeping the old layout.
        Dim mySQL As String = "", myDT As New DataTable("Clear"), myDA As OleDb.OleDbDataAdapter
        Me.GridCodes.DataSource = myDT
        mySQL = "SELECT SYSPROMOCODES AS ID, sCODE AS Code, sDESC AS Description, sVALUE AS Value, dSTART AS [From], dEND AS [To], bENABLED as [Enabled] "
        mySQL &= "FROM agPROMOCODES ORDER BY SYSPROMOCODES DESC"

        Me.GridViewCodes.Columns.Clear()
        myDA = New OleDb.OleDbDataAdapter(mySQL, Me.myDad.myOleConnection)
        myDT = New DataTable("PromoCodes") : myDA.Fill(myDT)
        Me.GridCodes.DataSource = myDT
        ' Column positions follow the SELECT order: 0 is ID (hidden), 1 is Code, 2 is Description
        ' and 3 is Value.
        Me.GridViewCodes.Columns.Item(0).Visible = False
        Me.GridViewCodes.Columns.Item(1).Width = 100
        Me.GridViewCodes.Columns.Item(2).Width = 100
        Me.GridViewCodes.Columns.Item(3).Width = 50

    End Sub

    ''' <summary>
    ''' Fills the supplier combo with every company name in name order. Items are only appended
    ''' here, never cleared.
    ''' </summary>
    Private Sub PopSuppliers()
        Dim mySQL As String = "SELECT sCOMPANYNAME FROM s3SUPPLIERS ORDER BY sCOMPANYNAME", myRS As New ADODB.Recordset
        myRS.Open(mySQL, Me.myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While Not myRS.EOF
                Me.cboxSupplier.Properties.Items.Add(myRS.Fields("sCOMPANYNAME").Value)
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the product type checklist from s3STOCKTYPES. With bSetVals True, myID must be a
    ''' promo key: each type is ticked when agPROMOPRODS has a row for that type and promo, and the
    ''' supplier combo is set from that promo's stored iSUPPID, or blanked when it is 0. With False,
    ''' every item is added unticked because mySetVal stays 0.
    ''' </summary>
    Private Sub PopProdTypes(ByVal bSetVals As Boolean, Optional ByVal myID As String = "")

        Dim mySQL As String = "", myRS As New ADODB.Recordset, mySetVal As Short = 0, myVal As Long

        mySQL = "SELECT * FROM s3STOCKTYPES ORDER BY sTYPEDESC"
        myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            ' Clearing happens only when types exist; with an empty table the old items stay.
            Me.clbcProdTypes.Items.Clear()
            If bSetVals = True Then
                myVal = s3GBCode.GetID("iSUPPID", "agPROMOPRODS", "SYSPROMOCODES=" & myID, Me.myDad)
                If myVal <> 0 Then
                    Me.cboxSupplier.Text = s3GBCode.GetText("sCOMPANYNAME", "s3SUPPLIERS", "SYSID=" & myVal.ToString, Me.myDad)
                Else
                    Me.cboxSupplier.Text = ""
                End If
            End If
            Do While Not myRS.EOF
                If bSetVals = True Then
                    If s3GBCode.GetID("SYSPROMOPRODS", "agPROMOPRODS", "iTYPE=" & myRS.Fields("SYSID").Value.ToString & " AND SYSPROMOCODES=" & myID, Me.myDad) <> 0 Then mySetVal = 1 Else mySetVal = 0
                End If
                ' mySetVal is passed as the CheckState (1 is Checked, 0 is Unchecked); the final
                ' True keeps the item enabled.
                Me.clbcProdTypes.Items.Add(myRS.Fields("sTYPEDESC").Value, mySetVal, True)
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()

    End Sub

    Private Sub rgPromoType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgPromoType.Click
    End Sub

    ''' <summary>
    ''' Switches which selector panel is visible. Index 0 also repopulates the type list unticked,
    ''' discarding any ticks, so GetPromoDetails must tick types only after it sets this index.
    ''' </summary>
    Private Sub rgPromoType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgPromoType.SelectedIndexChanged
        If Me.rgPromoType.SelectedIndex = 0 Then
            Me.pProdCodes.Visible = False
            Call PopProdTypes(False)
            Me.pProdTypes.Visible = True
        End If 'By Product Type
        If Me.rgPromoType.SelectedIndex = 1 Then
            Me.pProdTypes.Visible = False
            Me.pProdCodes.Visible = True
            Me.txtProdCode.Focus()
        End If 'By Product Code
        If Me.rgPromoType.SelectedIndex = 2 Then
            Me.pProdTypes.Visible = False
            Me.pProdCodes.Visible = False
        End If 'By Entire Order
    End Sub

    ''' <summary>
    ''' Keeps the range ordered. For example, with end on the 5th and start moved to the 10th, end
    ''' is pushed to the 10th. That assignment raises deEnd's handler, which then finds end not
    ''' earlier than start and changes nothing, so the pair does not bounce back and forth.
    ''' </summary>
    Private Sub deStart_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deStart.EditValueChanged
        If Me.deStart.DateTime > Me.deEnd.DateTime Then
            Me.deEnd.DateTime = Me.deStart.DateTime
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the start handler: moving end before start pulls start back to the same date.
    ''' </summary>
    Private Sub deEnd_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deEnd.EditValueChanged
        If Me.deEnd.DateTime < Me.deStart.DateTime Then
            Me.deStart.DateTime = Me.deEnd.DateTime
        End If
    End Sub

    Private Sub txtProdCode_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdCode.EditValueChanged

    End Sub

    ''' <summary>
    ''' Enter adds the typed stock code to the product code grid through AddCode.
    ''' </summary>
    Private Sub txtProdCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call AddCode(s3GBCode.CheckString(Me.txtProdCode.Text))
        End If
    End Sub

    ''' <summary>
    ''' Swallows apostrophe key presses, since AddCode places the typed text inside a single-quoted
    ''' SQL literal.
    ''' </summary>
    Private Sub txtProdCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProdCode.KeyPress
        If e.KeyChar = "'" Then e.Handled = True
    End Sub

#Region "Build Up Promotional Codes."

    ''' <summary>
    ''' Looks up the code among published stock descriptions. If it is found and not already listed,
    ''' a grid row holding its code and stock ID is appended and the input box is cleared. Unknown
    ''' or unpublished codes show a message; a duplicate is ignored silently and the text stays in
    ''' the box.
    ''' </summary>
    Private Sub AddCode(ByVal myCode As String)

        Dim bErr As Boolean = False, myStockCode As String = "", myStockID As String = "", iRow As Integer = 0

        Dim mySQL As String = "SELECT TOP 1 * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & myCode & "' AND sPUBLISH='True'"
        Dim myRS As New ADODB.Recordset
        myRS.Open(mySQL, Me.myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            myStockCode = myRS.Fields("sOURCODE").Value
            myStockID = myRS.Fields("sSTOCKID").Value.ToString
        End If : myRS.Close()

        If myStockCode = "" Then bErr = True : s3GBCode.cMsgBoxOK("Ok", "Cannot Add this Code as it either doesn't exist or isn't available at this time.", "Code Problem", False, False)
        If bErr = False Then
            If CodeAdded(myStockCode) = False Then
                ' After AddNewRow and RefreshData, the new row is taken to be the last one,
                ' RowCount - 1, and that is where Code and ID are written.
                Me.GridViewProdCodes.AddNewRow()
                Me.GridViewProdCodes.RefreshData()
                iRow = Me.GridViewProdCodes.RowCount - 1
                Me.GridViewProdCodes.SetRowCellValue(iRow, "Code", myStockCode)
                Me.GridViewProdCodes.SetRowCellValue(iRow, "ID", myStockID)
                Me.GridViewProdCodes.FocusedRowHandle = iRow
                Me.txtProdCode.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Linear scan of the Code column for an exact match; an empty grid returns False.
    ''' </summary>
    Private Function CodeAdded(ByVal myProdCode As String) As Boolean
        Dim bAdded As Boolean = False
        Dim i As Integer = 0
        For i = 0 To Me.GridViewProdCodes.RowCount - 1
            If Me.GridViewProdCodes.GetRowCellValue(i, "Code") = myProdCode Then bAdded = True : Exit For
        Next : Return bAdded
    End Function

    ''' <summary>
    ''' Inserts the header row only after DataOK(False) passes. OleDb ignores parameter names and
    ''' binds by position, so the AddWithValue order must match the column list exactly.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        If Me.DataOK(False) = True Then
            Dim myCMD As New OleDb.OleDbCommand, mySQL As String = "", bErr As Boolean = False
            ' The same NewID is the inserted key and, as a string, the foreign key that
            ' AddPromoProds writes on each product row.
            Dim NewID As Long = s3GBCode.GetNewSeed(Me.myDad), myID As String = NewID.ToString
            myCMD.Connection = Me.myDad.myOleConnection
            mySQL = "INSERT INTO agPROMOCODES (SYSPROMOCODES,sCODE,sDESC,sVALUE,sVALUETYPE,sPROMOTYPE,dSTART,dEND,iUSERADD,iDATEADD,iUSERMOD,iDATEMOD,bENABLED) "
            mySQL &= "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)"
            myCMD.CommandText = mySQL
            With myCMD.Parameters
                .AddWithValue("@SYSPROMOCODES", NewID)
                .AddWithValue("@sCODE", Me.txtCode.Text)
                .AddWithValue("@sDESC", Me.txtDesc.Text)
                .AddWithValue("@sVALUE", Me.txtValue.Value)
                .AddWithValue("@sVALUETYPE", Me.rgValueType.SelectedIndex)
                .AddWithValue("@sPROMOTYPE", Me.rgPromoType.SelectedIndex)
                ' Dates are sent as MM/dd/yyyy text, so any time of day in the editors is dropped;
                ' the audit stamps keep hours and minutes.
                .AddWithValue("@dSTART", Format(Me.deStart.DateTime, "MM/dd/yyyy"))
                .AddWithValue("@dEND", Format(Me.deEnd.DateTime, "MM/dd/yyyy"))
                .AddWithValue("@iUSERADD", Me.myDad.UserId)
                .AddWithValue("@iDATEADD", Format(Now, "MM/dd/yyyy HH:mm"))
                .AddWithValue("@iUSERMOD", Me.myDad.UserId)
                .AddWithValue("@iDATEMOD", Format(Now, "MM/dd/yyyy HH:mm"))
                ' Stored as the text True or False.
                .AddWithValue("@bENABLED", Me.chkboxEnabled.Checked.ToString)
            End With
            Try : myCMD.ExecuteScalar() : Catch ex As Exception : bErr = True : s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the New Promotional Code.", "Error", False, False) : End Try

            ' Product rows are written only when the header insert succeeded; the list is reloaded
            ' either way.
            If bErr = False Then Call Me.AddPromoProds(myID)
            Call Me.PopPromoCodes()
        End If
    End Sub

    ''' <summary>
    ''' Writes one agPROMOPRODS row per selected product for promo myID; the whole-order type (index
    ''' 2) writes none. For types, iTYPE is the ticked type's SYSID and iSUPPID is the chosen
    ''' supplier's SYSID looked up by name, shared by every row. For codes, iTYPE carries the grid
    ''' row's stock ID and iSUPPID is 0. Each row gets its own seed, and a failed insert shows a
    ''' message while the loop carries on.
    ''' </summary>
    Private Sub AddPromoProds(ByVal myID As String)
        Dim myCMD As New OleDb.OleDbCommand, mySQL As String = "", i As Integer = 0
        myCMD.Connection = Me.myDad.myOleConnection
        If Me.rgPromoType.SelectedIndex = 0 Then 'By Product Type
            For i = 0 To Me.clbcProdTypes.Items.Count - 1
                If Me.clbcProdTypes.Items.Item(i).CheckState = CheckState.Checked Then
                    mySQL = "INSERT INTO agPROMOPRODS (SYSPROMOPRODS,SYSPROMOCODES,iTYPE,iSUPPID) "
                    mySQL &= "VALUES ("
                    mySQL &= s3GBCode.GetNewSeed(Me.myDad).ToString & ","
                    mySQL &= myID & ",'"
                    mySQL &= s3GBCode.GetID("SYSID", "s3STOCKTYPES", "sTYPEDESC='" & s3GBCode.CheckString(Me.clbcProdTypes.Items.Item(i).Value) & "'", Me.myDad).ToString & "',"
                    mySQL &= s3GBCode.GetID("SYSID", "s3SUPPLIERS", "sCOMPANYNAME='" & s3GBCode.CheckString(Me.cboxSupplier.Text) & "'", Me.myDad).ToString & ")"
                    myCMD.CommandText = mySQL
                    Try : myCMD.ExecuteScalar() : Catch ex As Exception : s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the New Promotional Code Product Types.", "Error", False, False) : End Try
                End If
            Next
        End If
        If Me.rgPromoType.SelectedIndex = 1 Then 'By Product Code
            For i = 0 To Me.GridViewProdCodes.RowCount - 1
                mySQL = "INSERT INTO agPROMOPRODS (SYSPROMOPRODS,SYSPROMOCODES,iTYPE,iSUPPID) "
                mySQL &= "VALUES ("
                mySQL &= s3GBCode.GetNewSeed(Me.myDad).ToString & ","
                mySQL &= myID & ",'"
                ' The ID column holds the stock ID captured by AddCode or loaded by
                ' GetPromoDetails, which joins back on it through iTYPE.
                mySQL &= Me.GridViewProdCodes.GetRowCellValue(i, "ID").ToString & "',0)"
                myCMD.CommandText = mySQL
                Try : myCMD.ExecuteScalar() : Catch ex As Exception : s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the New Promotional Code Product Codes.", "Error", False, False) : End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, which is shown in one message box
    ''' before focus moves to the offending control. bUpdate excludes the current record (lblID)
    ''' from the duplicate code check, so saving a code under its own name passes.
    ''' </summary>
    Private Function DataOK(ByVal bUpdate As Boolean) As Boolean

        Dim bOK As Boolean = True, myErr As String = "", cMe As New System.Windows.Forms.Control, mySpec As String = ""

        If bOK = True Then
            If Trim(Me.txtCode.Text) = "" Then bOK = False : myErr = "You must Enter a Promotional Code." : cMe = Me.txtCode
        End If
        If bOK = True Then
            If bUpdate = True Then mySpec = " AND SYSPROMOCODES<>" & Me.lblID.Text
            If s3GBCode.GetText("sCODE", "agPROMOCODES", "sCODE='" & s3GBCode.CheckString(Me.txtCode.Text) & "'" & mySpec, Me.myDad) <> "" Then bOK = False : myErr = "The Promotional Code you are trying to add already exists. Please enter another code." : cMe = Me.txtCode
        End If
        If bOK = True Then
            If Trim(Me.txtDesc.Text) = "" Then bOK = False : myErr = "You must Enter a Description for the Promotional Code." : cMe = Me.txtDesc
        End If
        If bOK = True Then
            If Trim(Me.txtValue.Value) = "" Then bOK = False : myErr = "You must enter a Value for the Promotional Code." : cMe = Me.txtValue
        End If
        If bOK = True Then
            If Me.rgValueType.SelectedIndex = 1 Then
                ' Index 1 is percentage. For example, a Value of 150 gives Val 150, which is over
                ' 100 and refused, while 100 passes.
                If Val(Me.txtValue.Value) > 100 Then bOK = False : myErr = "When choosing a Value Type of Precentage the value cannot be more than 100." : cMe = Me.txtValue
            End If
        End If
        If bOK = True Then 'Product Types
            If Me.rgPromoType.SelectedIndex = 0 Then
                ' By-type promos need at least one ticked type and by-code promos need at least
                ' one grid row; the whole-order type has no product check.
                If Me.clbcProdTypes.CheckedItems.Count = 0 Then bOK = False : myErr = "You must Tick at least one Product Type for this Promotional Type." : cMe = Me.clbcProdTypes
            End If
        End If
        If bOK = True Then 'Product Code
            If Me.rgPromoType.SelectedIndex = 1 Then
                If Me.GridViewProdCodes.RowCount = 0 Then bOK = False : myErr = "You must enter at least one Product Code for this Promotional Type." : cMe = Me.txtProdCode
            End If
        End If

        If bOK = False Then s3GBCode.cMsgBoxOK("Ok", myErr, "Add Problem", False, False) : cMe.Focus()
        Return bOK

    End Function

    ''' <summary>
    ''' Updates the loaded record keyed by lblID, then replaces its product rows: every agPROMOPRODS
    ''' row for the key is deleted and rows are reinserted from the current selection.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If Me.DataOK(True) = True Then

            Dim myCMD As New OleDb.OleDbCommand, mySQL As String = "", bErr As Boolean = False
            myCMD.Connection = Me.myDad.myOleConnection
            mySQL = "UPDATE agPROMOCODES SET sCODE=?,"
            mySQL &= "sDESC=?,"
            mySQL &= "sVALUE=?,"
            mySQL &= "sVALUETYPE=?,"
            mySQL &= "sPROMOTYPE=?,"
            mySQL &= "dSTART=?,"
            mySQL &= "dEND=?,"
            mySQL &= "iUSERMOD=?,"
            mySQL &= "iDATEMOD=?,"
            mySQL &= "bENABLED=? WHERE SYSPROMOCODES = ?"
            myCMD.CommandText = mySQL
            With myCMD.Parameters
                .AddWithValue("@sCODE", Me.txtCode.Text)
                .AddWithValue("@sDESC", Me.txtDesc.Text)
                .AddWithValue("@sVALUE", Me.txtValue.Value)
                .AddWithValue("@sVALUETYPE", Me.rgValueType.SelectedIndex)
                .AddWithValue("@sPROMOTYPE", Me.rgPromoType.SelectedIndex)
                .AddWithValue("@dSTART", Format(Me.deStart.DateTime, "MM/dd/yyyy"))
                .AddWithValue("@dEND", Format(Me.deEnd.DateTime, "MM/dd/yyyy"))
                .AddWithValue("@iUSERMOD", Me.myDad.UserId)
                .AddWithValue("@iDATEMOD", Format(Now, "MM/dd/yyyy HH:mm"))
                .AddWithValue("@bENABLED", Me.chkboxEnabled.Checked.ToString)
                ' The key is bound last to match the position of the WHERE placeholder.
                .AddWithValue("@SYSPROMOCODES", CLng(Me.lblID.Text))
            End With
            Dim iRows As Integer = 0
            Try : iRows = myCMD.ExecuteNonQuery() : Catch ex As Exception : bErr = True : s3GBCode.cMsgBoxOK("Ok", "There was an Error Updating the Promotional Code.", "Error", False, False) : End Try
            ' Zero affected rows counts as failure, for example when lblID matches no record; the
            ' product rows are then left untouched.
            If bErr = False AndAlso iRows = 0 Then bErr = True : s3GBCode.cMsgBoxOK("Ok", "There was an Error Updating the Promotional Code.", "Error", False, False)

            If bErr = False Then
                mySQL = "DELETE FROM agPROMOPRODS WHERE SYSPROMOCODES=?"
                myCMD.CommandText = mySQL
                ' The update's parameters are cleared so the delete binds only its single key.
                myCMD.Parameters.Clear()
                myCMD.Parameters.AddWithValue("@SYSPROMOCODES", CLng(Me.lblID.Text))
                Try : myCMD.ExecuteScalar() : Catch ex As Exception : bErr = True : s3GBCode.cMsgBoxOK("Ok", "There was an Error Removing the Promotional Code Data before Update.", "Error", False, False) : End Try
                ' Rows are reinserted only when the delete succeeded.
                If bErr = False Then Call Me.AddPromoProds(Me.lblID.Text)
            End If
            Call Me.PopPromoCodes()
        End If

    End Sub

    Private Sub btnClearDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearDetails.Click
        Call ClearDetails()
    End Sub

    ''' <summary>
    ''' Resets the editor to a blank new record: lblID 0 marks nothing loaded, the code grid is
    ''' emptied, and types are reloaded unticked.
    ''' </summary>
    Private Sub ClearDetails()
        Me.txtCode.Text = ""
        Me.txtDesc.Text = ""
        Me.txtValue.Value = 0
        Me.rgValueType.SelectedIndex = 0
        ' Setting index 0 can raise rgPromoType's change handler, which switches the panels back
        ' to product types.
        Me.rgPromoType.SelectedIndex = 0
        Me.txtProdCode.Text = ""
        Me.GridViewProdCodes.SelectAll()
        Me.GridViewProdCodes.DeleteSelectedRows()
        Call PopProdTypes(False)
        Me.cboxSupplier.Text = ""
        Me.deStart.DateTime = Now : Me.deEnd.DateTime = Now
        Me.lblID.Text = "0"
        Me.txtCode.Focus()
    End Sub

    Private Sub btnRemoveCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveCode.Click
        Me.GridViewProdCodes.DeleteSelectedRows()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call PopPromoCodes()
    End Sub

    Private Sub GridViewProdCodes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewProdCodes.FocusedRowChanged

    End Sub

    ''' <summary>
    ''' Negative row handles are not data rows, so only real rows load details.
    ''' </summary>
    Private Sub GridViewCodes_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewCodes.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            Call Me.GetPromoDetails(e.FocusedRowHandle)
        End If
    End Sub

    ''' <summary>
    ''' Loads the header row for the list row's ID into the editor. The promo type is set before
    ''' products are loaded because its change handler resets the type list. Types are then ticked
    ''' from the stored rows, or for code promos the code grid is rebound to a join of the stored
    ''' iTYPE values onto stock descriptions. lblID receives the key that Update and DataOK rely on.
    ''' </summary>
    Private Sub GetPromoDetails(ByVal mySelRow As Integer)
        Dim myRS As New ADODB.Recordset, mySQL As String = ""
        mySQL = "SELECT TOP 1 * FROM agPROMOCODES WHERE SYSPROMOCODES=" & Me.GridViewCodes.GetRowCellValue(mySelRow, "ID").ToString
        myRS.Open(mySQL, Me.myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            Me.txtCode.Text = myRS.Fields("sCODE").Value
            Me.txtDesc.Text = myRS.Fields("sDESC").Value
            Me.txtValue.Value = myRS.Fields("sVALUE").Value
            Me.rgValueType.SelectedIndex = myRS.Fields("sVALUETYPE").Value
            Me.rgPromoType.SelectedIndex = myRS.Fields("sPROMOTYPE").Value
            If Me.rgPromoType.SelectedIndex = 0 Then Call Me.PopProdTypes(True, Me.GridViewCodes.GetRowCellValue(mySelRow, "ID").ToString)
            If Me.rgPromoType.SelectedIndex = 1 Then
                mySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE AS [Code], s3STOCKDESCRIPTION.sSTOCKID AS ID "
                mySQL &= "FROM agPROMOPRODS LEFT OUTER JOIN "
                mySQL &= "s3STOCKDESCRIPTION ON agPROMOPRODS.iTYPE = s3STOCKDESCRIPTION.sSTOCKID "
                mySQL &= "WHERE SYSPROMOCODES=" & Me.GridViewCodes.GetRowCellValue(mySelRow, "ID").ToString
                Dim myDA As New OleDb.OleDbDataAdapter(mySQL, Me.myDad.myOleConnection)
                Dim myDT As New DataTable("PromoCodes") : myDA.Fill(myDT)
                Me.GridProdCodes.DataSource = myDT
            End If
            ' .Date drops any stored time part.
            Me.deStart.DateTime = CDate(myRS.Fields("dSTART").Value).Date
            Me.deEnd.DateTime = CDate(myRS.Fields("dEND").Value).Date
            Me.lblID.Text = Me.GridViewCodes.GetRowCellValue(mySelRow, "ID")
            Me.chkboxEnabled.Checked = myRS.Fields("bENABLED").Value
        End If
        myRS.Close()
    End Sub

#End Region

    Private Sub btnTickAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTickAll.Click
        Call Tick(1, Me.clbcProdTypes)
    End Sub

    Private Sub btnUnTickAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnTickAll.Click
        Call Tick(0, Me.clbcProdTypes)
    End Sub

    ''' <summary>
    ''' iTickVal is assigned straight to CheckState, so 1 ticks every item and 0 unticks every item.
    ''' </summary>
    Private Sub Tick(ByVal iTickVal As Short, ByVal myTickList As DevExpress.XtraEditors.CheckedListBoxControl)
        Dim myItem As New DevExpress.XtraEditors.Controls.CheckedListBoxItem
        For Each myItem In myTickList.Items
            myItem.CheckState = iTickVal
        Next
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click

    End Sub

    ''' <summary>
    ''' Colours list rows by Enabled: green when the value equals True, red otherwise. Any read or
    ''' conversion failure is swallowed and leaves the default colour.
    ''' </summary>
    Private Sub GridViewCodes_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewCodes.RowStyle
        Try
            If Me.GridViewCodes.GetRowCellValue(e.RowHandle, "Enabled") = True Then
                e.Appearance.ForeColor = Color.Green
            Else
                e.Appearance.ForeColor = Color.Red
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region "F1, Controls MouseHover"

    ''' <summary>
    ''' Late-bound sender.text supplies the help title; a control without a Text property or with
    ''' empty text falls back to Help.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myT As String
        Try : myT = sender.text : Catch ex As System.Exception : myT = "Help" : End Try
        If myT = "" Then myT = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, Me.myDad, myT, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, attaching DoHelp to MouseHover on every control at every
    ''' level; attach failures are ignored.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control, myEx As System.Exception
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then Call ItterateControls(myCont)
            Try : AddHandler myCont.MouseHover, AddressOf DoHelp : Catch myEx : End Try
        Next
    End Sub

    ''' <summary>
    ''' Help handlers are wired once, when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub

#End Region

End Class
