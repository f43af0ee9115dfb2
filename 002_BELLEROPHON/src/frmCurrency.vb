''' <summary>
''' Maintains two lookup tables through one form: the currency list in agCURRENCIES on the left and
''' the tax-rate list in s3EXTERNAL in the VAT region. FormStart loads both grids, and moving the
''' focused row fills the edit boxes and the hidden ID label (lblID or lblVATID). The add, update,
''' set-default and remove handlers then act on the record whose ID is in that label. Each
''' successful path writes through myDad's OleDb connection, appends a row to agCURRENCIESAUDIT and
''' reloads the grid. Single-row reads go through the separate ADODB connection, and at load every
''' control is hooked up to hover help.
''' </summary>
Public Class frmCurrency
    'this form is for adding / viewing / removing currencies

    Public myDad As frmBellerophon
    ''' <summary>
    ''' myMum's bCurr flag is cleared when this form is disposed. myDad supplies both database
    ''' connections and the UserId that is written into every insert, update and audit row, so both
    ''' fields must be set before FormStart runs.
    ''' </summary>
    Public myMum As mySysMenu

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure while clearing the parent flag still lets
    ''' the user-screen record be deleted. Me.Tag is passed as the screen key.
    ''' </summary>
    Private Sub frmCurrency_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bCurr = False
        Catch ex As Exception

        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0) 'delete user screens
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Must run after myDad is assigned, because both refreshes query through its connection. In
    ''' helpdesk or CRM builds the VAT group box is hidden but still loaded and labelled.
    ''' </summary>
    Public Sub FormStart()
        'this code is run when we are about to show this form

        If s3GBCode.cnstbHelpDeskVer Or s3GBCode.cnstbCRMVer Then
            gcVAT.Visible = False
        End If

        ' Loading the grids rebinds their views, and the focused-row handlers then fill the edit
        ' boxes from the first visible row.
        RefreshCurrList() 'add all the currencies to the grid
        RefreshVATList()
        SetVATLabels()
    End Sub
    ''' <summary>
    ''' The group caption uses the configured tax name, so the same form serves whatever name
    ''' cnstVATNAME holds.
    ''' </summary>
    Private Sub SetVATLabels()
        'this sub sets the labels for the VAT stuff.
        gcVAT.Text = "Home Currency " & s3GBCode.cnstVATNAME & " Details"
    End Sub
    Private Sub RefreshVATList()
        'get the vat details for the grid
        Dim sSql As String = ""
        ' The column aliases fix the grid column order used below: 0 ID, 1 Code, 2 Value, 3
        ' Description, 4 Default Value. The "ID" and "Default Value" names are read back by the
        ' focus and row-style handlers.
        sSql = "SELECT SYSID AS ID, eCODE as [Code], eVALUE as [Value], eDESCRIPTION as [Description], eDEFRATE as [Default Value] "
        sSql = sSql & "FROM s3EXTERNAL ORDER BY eINDEX"

        Dim daTest As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sSql, myDad.myOleConnection)
        Dim vatTable As DataTable = New DataTable("VAT")
        daTest.Fill(vatTable)

        Me.GridVAT.DataSource = vatTable
        ' The ID column is hidden but stays in the data source, so GetRowCellValue(..., "ID")
        ' still works.
        Me.GridViewVAT.Columns(0).Visible = False
        Me.GridViewVAT.Columns(1).Width = 60
        Me.GridViewVAT.Columns(2).Width = 60
        Me.GridViewVAT.Columns(3).Width = 140
        Me.GridViewVAT.Columns(4).Width = 85
    End Sub

    Private Sub RefreshCurrList()
        'get the currencies for the grid
        Dim sSql As String = ""
        ' The aliases "ID" and "Home Currency" are read back by name in the focus, row-style,
        ' set-home and remove handlers, so renaming them breaks those lookups.
        sSql = "SELECT SYSCURRENCIES AS ID, sNAME as [Currency Name], sABBR as [Abbreviation], sSYMBOL as [Symbol], rEXCHRATE as [Exc Rate], bHOMECURR as [Home Currency]"
        sSql = sSql & "FROM agCURRENCIES ORDER BY sABBR"

        Dim daTest As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sSql, myDad.myOleConnection)
        Dim Curr As DataTable = New DataTable("Curr")
        daTest.Fill(Curr)

        ' Column indexes follow the SELECT order: 0 ID (hidden), 1 name, 2 abbreviation, 3 symbol,
        ' 4 rate, 5 home flag.
        Me.GridCurr.DataSource = Curr
        'set grid column widths
        Me.GridViewCurr.Columns(0).Visible = False
        Me.GridViewCurr.Columns(1).Width = 140
        Me.GridViewCurr.Columns(2).Width = 85
        Me.GridViewCurr.Columns(3).Width = 55
        Me.GridViewCurr.Columns(4).Width = 65
        Me.GridViewCurr.Columns(5).Width = 95
    End Sub

    Private Sub txtExcRate_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExcRate.EditValueChanged

    End Sub

    ''' <summary>
    ''' Accepts digits, backspace (code 8) and one decimal point (code 46). Any other key is
    ''' swallowed by setting Handled. For example, with "1.5" already typed a second "." is
    ''' rejected, while "7" or backspace passes.
    ''' </summary>
    Private Sub txtExcRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExcRate.KeyPress
        'only allow digit strokes
        Dim iCount As Integer
        If Not Char.IsNumber(e.KeyChar) Then
            ' Only non-digit keys reach here. Backspace skips both inner checks and is left
            ' unhandled, so it still deletes.
            If Asc(e.KeyChar).ToString <> 8 Then
                If Asc(e.KeyChar).ToString <> 46 Then
                    e.Handled = True
                End If
                ' InStr returns a 1-based position, or 0 when absent, so any existing dot blocks
                ' another.
                If Asc(e.KeyChar).ToString = 46 Then
                    iCount = InStr(1, txtExcRate.Text, ".")
                    If iCount > 0 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when every TextEdit in the currency details box is non-empty and no other
    ''' row already has the same abbreviation. The first empty box gets focus and a single message
    ''' is shown. bUpdate=True excludes the row being edited, so saving an unchanged abbreviation
    ''' does not count as a duplicate.
    ''' </summary>
    Private Function DetailsOk(ByVal bUpdate As Boolean) As Boolean
        Dim bRet As Boolean = True
        Dim sTstr As String = ""
        Dim objCtrl As Control
        Dim sUpSql As String = ""

        ' Only direct children of the group box are checked. Editors nested inside another
        ' container on the box are not visited.
        For Each objCtrl In gcCurrDetails.Controls 'for all controls in the currency details groupbox
            If TypeOf objCtrl Is DevExpress.XtraEditors.TextEdit Then 'check for textbox type control
                If objCtrl.Text = "" Then 'this control has nothing in it
                    bRet = False
                    objCtrl.Focus() 'lead the user to make the change
                    Exit For
                End If
            End If
        Next
        ' Returns early so the duplicate check never runs against incomplete input.
        If bRet = False Then
            s3GBCode.cMsgBoxOK("Ok", "You must fill in all the Currency Details.", "Data Problem", False, False)
            Return bRet
        End If
        If bRet = True Then 'so far so good so check that the currency doesnt already exist
            If bUpdate = True Then
                ' For example, with lblID "12" the lookup becomes sABBR='EUR' AND
                ' SYSCURRENCIES<>12, so row 12 itself is ignored.
                sUpSql = " AND SYSCURRENCIES<>" & lblID.Text
            End If
            ' A non-zero ID from GetID means a matching row exists. The abbreviation passes
            ' through CheckString before it is placed inside the quoted literal.
            If s3GBCode.GetID("SYSCURRENCIES", "agCURRENCIES", "sABBR='" & s3GBCode.CheckString(txtCurrAbr.Text) & "'" & sUpSql, myDad) <> 0 Then
                bRet = False
                s3GBCode.cMsgBoxOK("Ok", "A Currency with the Abbreviation you are trying to add already exists. Please check and try again.", "Exists", False, False)
            End If
        End If
        Return bRet 'return this value
    End Function

    Private Sub btnAddNewCurr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCurr.Click
        'add a new curency
        Dim bHome As Boolean = True

        ' Without the multi-currency setting, a table that already holds one or more rows blocks
        ' the add entirely and shows the module-key message instead.
        If s3GBCode.cnstMultiCurrency = False Then 'no multi-currency then  allow 1 currency only
            If s3GBCode.RecordCountByField(myDad, "SYSCURRENCIES", "agCURRENCIES") >= 1 Then
                bHome = False
            End If
        End If
        If bHome = True Then
            If DetailsOk(False) = True Then
                Dim bHomeCurr As Boolean = False

                ' The first currency ever added becomes the home currency automatically. Later
                ' ones start as non-home and are promoted with btnSetHomeCurr.
                If s3GBCode.RecordCountByField(myDad, "SYSCURRENCIES", "agCURRENCIES") = 0 Then
                    bHomeCurr = True
                End If

                Dim comNew As New OleDb.OleDbCommand
                ' The new key comes from GetNewSeed and is kept in sCustID, so the audit row
                ' further down can point at the same currency.
                Dim lNewSeed As Long = s3GBCode.GetNewSeed(myDad)
                Dim sCustID As String = lNewSeed.ToString
                ' The ID and UserId are written straight into the SQL, and the remaining values go
                ' through ? placeholders.
                Dim Sql As String = "INSERT INTO agCURRENCIES (SYSCURRENCIES,sNAME,sABBR,sSYMBOL,rEXCHRATE,dDATETIMEMOD,iUSERMOD,bHOMECURR) VALUES ("
                Sql = Sql & sCustID & ",?,?,?,?,?,"
                Sql = Sql & myDad.UserId.ToString & ",?)"
                comNew.Connection = myDad.myOleConnection
                comNew.CommandText = Sql
                ' OleDb binds ? placeholders by position, not by name, so these six AddWithValue
                ' calls must stay in the same order as the ? marks: name, abbreviation, symbol,
                ' rate, date, then the home flag after the user ID.
                comNew.Parameters.AddWithValue("@sNAME", txtCurrName.Text)
                comNew.Parameters.AddWithValue("@sABBR", txtCurrAbr.Text)
                comNew.Parameters.AddWithValue("@sSYMBOL", txtCurrSym.Text)
                ' Val turns the filtered text into a number. For example "1.25" gives 1.25, and a
                ' trailing "." as in "3." gives 3.
                comNew.Parameters.AddWithValue("@rEXCHRATE", Val(txtExcRate.Text))
                ' The modification time is stored as text in the configured date format plus hours
                ' and minutes, so seconds are not recorded.
                comNew.Parameters.AddWithValue("@dDATETIMEMOD", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
                ' Stored as the string "True" or "False", which is what the set-home update and
                ' the GetText lookup compare against.
                comNew.Parameters.AddWithValue("@bHOMECURR", bHomeCurr.ToString)
                Try
                    comNew.ExecuteScalar()
                    RefreshCurrList()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Adding the New Currency.", "Error", True, True)
                End Try
                'audit
                Sql = "INSERT INTO agCURRENCIESAUDIT (SYSCURRAUDIT,iUSERID,dDATETIME,sDESC,SYSCURRENCIES) VALUES ("
                ' The audit row gets its own fresh seed as its key and records the new currency ID
                ' in SYSCURRENCIES. A failure here is swallowed silently.
                Sql = Sql & s3GBCode.GetNewSeed(myDad).ToString & ","
                Sql = Sql & myDad.UserId.ToString & ",?,?," & sCustID & ")"
                comNew.Connection = myDad.myOleConnection
                comNew.CommandText = Sql
                ' The command object is reused, so the old six parameters must be cleared before
                ' the two audit parameters are added.
                comNew.Parameters.Clear()
                comNew.Parameters.AddWithValue("@dDATETIME", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
                comNew.Parameters.AddWithValue("@sDESC", "ADD: " & txtCurrName.Text & "," & txtCurrAbr.Text & "," & txtCurrSym.Text & "," & txtExcRate.Text & "," & bHomeCurr.ToString)
                Try
                    comNew.ExecuteScalar()
                Catch ex As Exception

                End Try
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "You do not have a valid module key for multi currency and therefore can only add 1 currency type.", "Information", False, False)
        End If

    End Sub

    Private Sub GridCurr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCurr.Click

    End Sub

    Private Sub GridViewCurr_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles GridViewCurr.CustomDrawCell

    End Sub

    ''' <summary>
    ''' Negative handles (group or new-item rows) are skipped. Only real data rows load their
    ''' details and set lblID, which the update, remove and set-home handlers all rely on.
    ''' </summary>
    Private Sub GridViewCurr_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewCurr.FocusedRowChanged
        'when row changes in the grid lets get the details to go in the edit boxes
        If e.FocusedRowHandle >= 0 Then
            GetCurrDetails(GridViewCurr.GetRowCellValue(e.FocusedRowHandle, "ID"))
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshCurrList()
    End Sub

    Private Sub GetCurrDetails(ByVal myID As String)


        'populate form controls with the values that come in
        Dim sSqlQuery As String = ""
        Dim rsCurr As New ADODB.Recordset


        ' The ID is concatenated straight into the query, so it must be the numeric key taken from
        ' the grid's ID column.
        sSqlQuery = "SELECT * FROM agCURRENCIES WHERE SYSCURRENCIES=" & myID
        ' A keyset cursor is used so RecordCount reports the real row count. A forward-only ADO
        ' cursor would report -1 and the fields would never be copied.
        rsCurr.Open(sSqlQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rsCurr.RecordCount > 0 Then
            txtCurrName.Text = rsCurr.Fields("sNAME").Value
            txtCurrAbr.Text = rsCurr.Fields("sABBR").Value
            txtCurrSym.Text = rsCurr.Fields("sSYMBOL").Value
            txtExcRate.Text = rsCurr.Fields("rEXCHRATE").Value
            lblID.Text = rsCurr.Fields("SYSCURRENCIES").Value
        End If

        rsCurr.Close()
    End Sub


    ''' <summary>
    ''' Resets lblID to "0", which the update and remove handlers then use as the target key.
    ''' </summary>
    Private Sub ClearDetails()
        txtCurrName.Text = ""
        txtCurrAbr.Text = ""
        txtCurrSym.Text = ""
        txtExcRate.Text = ""
        lblID.Text = "0"
    End Sub

    Private Sub btnClearDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDetails.Click
        ClearDetails()
    End Sub

    ''' <summary>
    ''' Acts only when a row is selected and not already marked home. The target is taken from
    ''' lblID, so it depends on the focused-row handler having kept lblID in step with the grid.
    ''' </summary>
    Private Sub btnSetHomeCurr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetHomeCurr.Click
        'setting the home currency
        If GridViewCurr.SelectedRowsCount > 0 Then
            If GridViewCurr.GetRowCellValue(GridViewCurr.FocusedRowHandle, "Home Currency") = False Then 'and NOT already the home currency
                If s3GBCode.cMsgBox("Yes", "No", "You are about to Change the Default Currency for the System. Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then
                    'set the home currency
                    Dim iRow As Integer = GridViewCurr.FocusedRowHandle

                    Dim comNew As New OleDb.OleDbCommand
                    ' Two statements go in one command: first the chosen row is flagged 'True',
                    ' then every other row is flagged 'False'. This leaves exactly one home
                    ' currency, provided the provider accepts a batched command.
                    Dim Sql As String = "UPDATE agCURRENCIES SET bHOMECURR='True' WHERE SYSCURRENCIES=" & lblID.Text & ";"
                    Sql = Sql & "UPDATE agCURRENCIES SET bHOMECURR='False' WHERE SYSCURRENCIES<>" & lblID.Text
                    comNew.Connection = myDad.myOleConnection
                    comNew.CommandText = Sql
                    Try
                        comNew.ExecuteScalar()
                        ' The cached currency symbol is reloaded from whichever row is now flagged
                        ' home, so the rest of the program picks up the change without a restart.
                        s3GBCode.cnstCurrSymbol = s3GBCode.GetText("sSYMBOL", "agCURRENCIES", "bHOMECURR='True'", myDad)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "Error Setting the Home Currency.", "Error", True, True)
                    End Try
                    RefreshCurrList()
                    ' The refresh rebinds the grid and loses focus, so the previously focused row
                    ' handle is restored. It is the same row only if the sort order has not moved
                    ' it.
                    GridViewCurr.FocusedRowHandle = iRow
                    'audit
                    Sql = "INSERT INTO agCURRENCIESAUDIT (SYSCURRAUDIT,iUSERID,dDATETIME,sDESC,SYSCURRENCIES) VALUES ("
                    Sql = Sql & s3GBCode.GetNewSeed(myDad).ToString & ","
                    Sql = Sql & myDad.UserId.ToString & ",?,?,"
                    ' The audit row records the currency from lblID and the name still in the edit
                    ' box.
                    Sql = Sql & lblID.Text & ")"
                    comNew.Connection = myDad.myOleConnection
                    comNew.CommandText = Sql
                    comNew.Parameters.Clear()
                    comNew.Parameters.AddWithValue("@dDATETIME", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
                    comNew.Parameters.AddWithValue("@sDESC", "UPDATE: " & txtCurrName.Text & " SET AS HOME CURRENCY")
                    Try
                        comNew.ExecuteScalar()
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the edit boxes over the record whose ID is in lblID, after the same checks as add but
    ''' excluding that record from the duplicate test. The home flag is not touched here.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If DetailsOk(True) = True Then
            'update the record
            Dim comNew As New OleDb.OleDbCommand
            Dim Sql As String = "UPDATE agCURRENCIES SET "
            Sql = Sql & "sNAME=?,"
            Sql = Sql & "sABBR=?,"
            Sql = Sql & "sSYMBOL=?,"
            Sql = Sql & "rEXCHRATE=?,"
            Sql = Sql & "dDATETIMEMOD=?,"
            ' UserId and the key are concatenated in, so only the first five fields take
            ' placeholders. The parameters below must follow that order.
            Sql = Sql & "iUSERMOD=" & myDad.UserId.ToString & " WHERE SYSCURRENCIES=" & lblID.Text
            comNew.Connection = myDad.myOleConnection
            comNew.CommandText = Sql
            comNew.Parameters.AddWithValue("@sNAME", txtCurrName.Text)
            comNew.Parameters.AddWithValue("@sABBR", txtCurrAbr.Text)
            comNew.Parameters.AddWithValue("@sSYMBOL", txtCurrSym.Text)
            ' The rate is converted with Val just as on add, so the stored value is numeric.
            comNew.Parameters.AddWithValue("@rEXCHRATE", Val(txtExcRate.Text))
            comNew.Parameters.AddWithValue("@dDATETIMEMOD", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
            Try
                comNew.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Updating the Currency.", "Error", True, True)
            End Try
            'audit
            Sql = "INSERT INTO agCURRENCIESAUDIT (SYSCURRAUDIT,iUSERID,dDATETIME,sDESC,SYSCURRENCIES) VALUES ("
            Sql = Sql & s3GBCode.GetNewSeed(myDad).ToString & ","
            Sql = Sql & myDad.UserId.ToString & ",?,?,"
            Sql = Sql & lblID.Text & ")"
            comNew.Connection = myDad.myOleConnection
            comNew.CommandText = Sql
            comNew.Parameters.Clear()
            comNew.Parameters.AddWithValue("@dDATETIME", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
            comNew.Parameters.AddWithValue("@sDESC", "UPDATE: " & txtCurrName.Text & "," & txtCurrAbr.Text & "," & txtCurrSym.Text & "," & txtExcRate.Text)
            Try
                comNew.ExecuteScalar()
            Catch ex As Exception

            End Try
            ' The grid reloads after the audit attempt whether or not the update succeeded.
            RefreshCurrList()
        End If
    End Sub

    ''' <summary>
    ''' bErr stays True while no blocking condition has been found. The checks run in order: home
    ''' currency, then customers, then suppliers. Each later check runs only if the earlier ones
    ''' passed, so the first failure supplies the message shown.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim bErr As Boolean = True
        Dim sErrMsg As String = ""
        ' The focused grid row decides the home-currency test, while the delete itself uses lblID.
        ' The two agree only while the focus handler keeps them in sync.
        If GridViewCurr.GetRowCellValue(GridViewCurr.FocusedRowHandle, "Home Currency") = True Then
            bErr = False
            sErrMsg = "You cannot remove the Home Currency. If you want to remove it then please set another currency as the Home Currency then try removing it again."
        End If
        If bErr = True Then
            'check if the currency is tied to some customers
            Try
                ' Any customer row that points at this currency blocks removal. If the lookup
                ' throws, the error is swallowed and the check counts as passed.
                If s3GBCode.GetID("SYSID", "s3CUSTOMER", "SYSCURRENCIES=" & lblID.Text, myDad) <> 0 Then
                    bErr = False
                    sErrMsg = "The currency cannot be removed as it as been assigned against customers."
                End If
            Catch ex As Exception

            End Try
        End If
        If bErr = True Then
            'check if the currency is tied to some suppliers
            Try
                If s3GBCode.GetID("SYSID", "s3SUPPLIERS", "SYSCURRENCIES=" & lblID.Text, myDad) <> 0 Then
                    bErr = False
                    sErrMsg = "The currency cannot be removed as it as been assigned against suppliers."
                End If
            Catch ex As Exception

            End Try
        End If
        If bErr = True Then
            ' cMsgBox returns 1 for the first button, "Yes". Anything else abandons the removal.
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the selected currency?", "Please Confirm", False, False) = 1 Then
                Dim sSql As String = ""
                Dim comNew As New OleDb.OleDbCommand
                comNew.Connection = myDad.myOleConnection
                sSql = "DELETE FROM agCURRENCIES WHERE SYSCURRENCIES=" & lblID.Text
                comNew.CommandText = sSql
                Try
                    comNew.ExecuteScalar()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Removing the Currency.", "Error", True, True)
                    ' Leaving here on failure skips both the audit row and the refresh, so a
                    ' failed delete is never logged as a removal.
                    Exit Sub
                End Try
                'audit
                sSql = "INSERT INTO agCURRENCIESAUDIT (SYSCURRAUDIT,iUSERID,dDATETIME,sDESC,SYSCURRENCIES) VALUES ("
                sSql = sSql & s3GBCode.GetNewSeed(myDad).ToString & ","
                sSql = sSql & myDad.UserId.ToString & ",?,?,"
                sSql = sSql & lblID.Text & ")"
                comNew.CommandText = sSql
                comNew.Parameters.Clear()
                comNew.Parameters.AddWithValue("@dDATETIME", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
                ' The home flag is read from the grid row that is still shown, since the grid has
                ' not been refreshed yet.
                comNew.Parameters.AddWithValue("@sDESC", "REMOVED: " & txtCurrName.Text & "," & txtCurrAbr.Text & "," & txtCurrSym.Text & "," & txtExcRate.Text & "," & GridViewCurr.GetRowCellValue(GridViewCurr.FocusedRowHandle, "Home Currency").ToString)
                Try
                    comNew.ExecuteScalar()
                Catch ex As Exception

                End Try
                RefreshCurrList()
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", sErrMsg, "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Paints the home currency row yellow. The Try keeps rows whose cell cannot be read or
    ''' compared at the default appearance instead of raising an error during painting.
    ''' </summary>
    Private Sub GridViewCurr_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewCurr.RowStyle
        'used to highlight the row if it is the "Home Currency"
        Try
            ' The comparison relies on the bHOMECURR value converting to a Boolean. For example, a
            ' cell holding "True" converts to True and colours the row.
            If GridViewCurr.GetRowCellValue(e.RowHandle, "Home Currency") = True Then
                e.Appearance.BackColor = Color.Yellow
            End If
        Catch ex As Exception

        End Try
    End Sub
#Region "VAT"
    ''' <summary>
    ''' Mirrors the currency grid: valid row handles load the record into the VAT boxes and set
    ''' lblVATID.
    ''' </summary>
    Private Sub GridViewVAT_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewVAT.FocusedRowChanged
        'when row changes in the grid lets get the details to go in the edit boxes
        If e.FocusedRowHandle >= 0 Then
            GetVATDetails(GridViewVAT.GetRowCellValue(e.FocusedRowHandle, "ID"))
        End If
    End Sub
    Private Sub GridViewVAT_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewVAT.RowStyle
        'used to highlight the row if it is the "Default Value"
        Try
            ' Highlights the row flagged as the default rate, the same way the home currency row
            ' is highlighted.
            If GridViewVAT.GetRowCellValue(e.RowHandle, "Default Value") = True Then
                e.Appearance.BackColor = Color.Yellow
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtVATValue_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVATValue.EditValueChanged

    End Sub

    ''' <summary>
    ''' Same filter as the exchange-rate box: digits, backspace and at most one decimal point.
    ''' </summary>
    Private Sub txtVATValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVATValue.KeyPress
        'only allow digit strokes
        Dim iCount As Integer
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 Then
                If Asc(e.KeyChar).ToString <> 46 Then
                    e.Handled = True
                End If
                If Asc(e.KeyChar).ToString = 46 Then
                    iCount = InStr(1, txtVATValue.Text, ".")
                    If iCount > 0 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every TextEdit in PanelControl2 is filled and no other s3EXTERNAL row
    ''' uses the same code. With bUpdate=True the row in lblVATID is excluded, so saving it
    ''' unchanged passes.
    ''' </summary>
    Private Function CheckVATDetailsOk(ByVal bUpdate As Boolean) As Boolean
        'check that the vat details entry controls are filled in properly
        Dim bRet As Boolean = True
        Dim sTstr As String = ""
        Dim objCtrl As Control
        Dim sUpSql As String = ""

        For Each objCtrl In PanelControl2.Controls 'for all controls in the vat details panel
            If TypeOf objCtrl Is DevExpress.XtraEditors.TextEdit Then 'check for textbox type control
                If objCtrl.Text = "" Then 'this control has nothing in it
                    bRet = False
                    objCtrl.Focus() 'lead the user to make the change
                    Exit For
                End If
            End If
        Next
        If bRet = False Then
            s3GBCode.cMsgBoxOK("Ok", "You must fill in all the " & s3GBCode.cnstVATNAME & " Details.", "Data Problem", False, False)
            Return bRet
        End If
        If bRet = True Then 'so far so good so check that the code doesnt already exist
            If bUpdate = True Then
                ' For example, with lblVATID "5" the lookup becomes eCODE='S' AND SYSID<>5.
                sUpSql = " AND SYSID<>" & lblVATID.Text
            End If
            ' A non-zero ID means the code is already used. The code passes through CheckString
            ' before going into the quoted literal.
            If s3GBCode.GetID("SYSID", "s3EXTERNAL", "eCODE='" & s3GBCode.CheckString(txtVATCode.Text) & "'" & sUpSql, myDad) <> 0 Then
                bRet = False
                s3GBCode.cMsgBoxOK("Ok", "A " & s3GBCode.cnstVATNAME & " value with the Code you are trying to add already exists. Please check and try again.", "Exists", False, False)
            End If
        End If
        Return bRet 'return this value
    End Function
    ''' <summary>
    ''' Returns one more than the highest eINDEX. For example, with indexes 1, 2 and 7 present it
    ''' returns 8. The result is an Int16, so the sum must stay within its range.
    ''' </summary>
    Private Function GetVATIdx() As Int16
        'get the next idx for s3externals
        Dim iNextSeed As Int16 = 0

        Dim comTst As New OleDb.OleDbCommand
        Dim sSql As String = "SELECT TOP (1) eINDEX FROM s3EXTERNAL ORDER BY eINDEX DESC"
        comTst.Connection = myDad.myOleConnection
        comTst.CommandText = sSql
        ' ExecuteScalar yields the single value from TOP (1) ordered descending, which is the
        ' current maximum index.
        iNextSeed = comTst.ExecuteScalar() + 1

        Return iNextSeed
    End Function
    Private Sub btnAddNewVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewVAT.Click
        'add a new vat entry
        If CheckVATDetailsOk(False) = True Then

            Dim bDefRate As Boolean = False


            ' The first rate ever added becomes the default. Later ones start as non-default and
            ' are promoted with btnSetDefVAT.
            If s3GBCode.RecordCountByField(myDad, "SYSID", "s3EXTERNAL") = 0 Then
                bDefRate = True
            End If

            Dim comNew As New OleDb.OleDbCommand
            Dim lNewSeed As Long = s3GBCode.GetNewSeed(myDad)
            Dim sCustID As String = lNewSeed.ToString
            Dim Sql As String = "INSERT INTO s3EXTERNAL (SYSID,eCODE,eVALUE,eDESCRIPTION,eINDEX,eDEFRATE,dDATETIMEMOD,iUSERMOD) VALUES ("
            Sql = Sql & sCustID & ",?,?,?,"
            ' The next display index is computed at insert time and written in literally, which
            ' places the new rate last in the eINDEX ordering used by the grid.
            Sql = Sql & GetVATIdx.ToString & ",?,?,"
            Sql = Sql & myDad.UserId.ToString & ")"
            comNew.Connection = myDad.myOleConnection
            comNew.CommandText = Sql
            comNew.Parameters.AddWithValue("@eCODE", txtVATCode.Text)
            ' Three ? marks come before the index and two after it, so the parameters are added as
            ' code, value, description, then default flag, then date.
            comNew.Parameters.AddWithValue("@eVALUE", Val(txtVATValue.Text))
            comNew.Parameters.AddWithValue("@eDESCRIPTION", txtVATDesc.Text)
            comNew.Parameters.AddWithValue("@eDEFRATE", bDefRate.ToString)
            comNew.Parameters.AddWithValue("@dDATETIMEMOD", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
            Try
                comNew.ExecuteScalar()
                RefreshVATList()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Adding the New " & s3GBCode.cnstVATNAME & " Value.", "Error", True, True)
            End Try
            'audit
            Sql = "INSERT INTO agCURRENCIESAUDIT (SYSCURRAUDIT,iUSERID,dDATETIME,sDESC,SYSCURRENCIES) VALUES ("
            Sql = Sql & s3GBCode.GetNewSeed(myDad).ToString & ","
            Sql = Sql & myDad.UserId.ToString & ",?,?,"
            ' The new rate's SYSID is written into the SYSCURRENCIES column of the shared audit
            ' table.
            Sql = Sql & sCustID & ")"
            comNew.Connection = myDad.myOleConnection
            comNew.CommandText = Sql
            comNew.Parameters.Clear()
            comNew.Parameters.AddWithValue("@dDATETIME", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
            comNew.Parameters.AddWithValue("@sDESC", "ADD: " & txtVATCode.Text & "," & txtVATValue.Text & "," & txtVATDesc.Text & "," & bDefRate.ToString)
            Try
                comNew.ExecuteScalar()
                ' The boxes are cleared only when the audit insert succeeds. If it fails, the
                ' entered values stay on screen.
                ClearVatDetails()
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Saves the VAT boxes over the row in lblVATID. The code, value and description are changed,
    ''' but the default flag and index are not.
    ''' </summary>
    Private Sub btnUpdateVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateVAT.Click
        If CheckVATDetailsOk(True) = True Then
            'update the record
            Dim comNew As New OleDb.OleDbCommand
            Dim Sql As String = "UPDATE s3EXTERNAL SET "
            Sql = Sql & "eCODE=?,"
            Sql = Sql & "eVALUE=?,"
            Sql = Sql & "eDESCRIPTION=?,"
            Sql = Sql & "dDATETIMEMOD=?,"
            Sql = Sql & "iUSERMOD=" & myDad.UserId.ToString & " WHERE SYSID=" & lblVATID.Text
            comNew.Connection = myDad.myOleConnection
            comNew.CommandText = Sql
            comNew.Parameters.AddWithValue("@eCODE", txtVATCode.Text)
            ' Unlike add, the value goes to the provider as the raw text rather than through Val.
            comNew.Parameters.AddWithValue("@eVALUE", txtVATValue.Text)
            comNew.Parameters.AddWithValue("@eDESCRIPTION", txtVATDesc.Text)
            comNew.Parameters.AddWithValue("@dDATETIMEMOD", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
            Try
                comNew.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Updating the " & s3GBCode.cnstVATNAME & " Value.", "Error", True, True)
            End Try
            'audit
            Sql = "INSERT INTO agCURRENCIESAUDIT (SYSCURRAUDIT,iUSERID,dDATETIME,sDESC,SYSCURRENCIES) VALUES ("
            Sql = Sql & s3GBCode.GetNewSeed(myDad).ToString & ","
            Sql = Sql & myDad.UserId.ToString & ",?,?,"
            ' The audit row uses the VAT row's ID in the SYSCURRENCIES column, just as the add
            ' path does.
            Sql = Sql & lblVATID.Text & ")"
            comNew.Connection = myDad.myOleConnection
            comNew.CommandText = Sql
            comNew.Parameters.Clear()
            comNew.Parameters.AddWithValue("@dDATETIME", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
            comNew.Parameters.AddWithValue("@sDESC", "UPDATE: " & txtVATCode.Text & "," & txtVATValue.Text & "," & txtVATDesc.Text)
            Try
                comNew.ExecuteScalar()
            Catch ex As Exception

            End Try
            RefreshVATList()
        End If
    End Sub

    Private Sub btnClearVATDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearVATDetails.Click
        ClearVatDetails()
    End Sub
    ''' <summary>
    ''' Setting lblVATID to "0" means a later update targets SYSID=0 rather than the previously
    ''' selected row.
    ''' </summary>
    Private Sub ClearVatDetails()
        txtVATCode.Text = ""
        txtVATValue.Text = ""
        txtVATDesc.Text = ""
        lblVATID.Text = "0"
    End Sub

    Private Sub btnRefreshVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshVAT.Click
        RefreshVATList()
    End Sub

    ''' <summary>
    ''' Works like GetCurrDetails, but against s3EXTERNAL. The keyset cursor is needed so
    ''' RecordCount is meaningful.
    ''' </summary>
    Private Sub GetVATDetails(ByVal myID As String)
        'populate form controls with the values that come in
        Dim sSqlQuery As String = ""
        Dim rsCurr As New ADODB.Recordset


        sSqlQuery = "SELECT * FROM s3EXTERNAL WHERE SYSID=" & myID
        ' Reads through the ADODB connection, not the OleDb one used for writes.
        rsCurr.Open(sSqlQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rsCurr.RecordCount > 0 Then
            txtVATCode.Text = rsCurr.Fields("eCODE").Value
            txtVATValue.Text = rsCurr.Fields("eVALUE").Value
            txtVATDesc.Text = rsCurr.Fields("eDESCRIPTION").Value
            lblVATID.Text = rsCurr.Fields("SYSID").Value
        End If

        rsCurr.Close()
    End Sub

    Private Sub GridVAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVAT.Click

    End Sub

    ''' <summary>
    ''' Acts only on a selected row that is not already the default, and only after the user
    ''' confirms with "Yes".
    ''' </summary>
    Private Sub btnSetDefVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDefVAT.Click
        'setting the default vat rate
        If GridViewVAT.SelectedRowsCount > 0 Then
            If GridViewVAT.GetRowCellValue(GridViewVAT.FocusedRowHandle, "Default Value") = False Then 'and NOT already the default value
                If s3GBCode.cMsgBox("Yes", "No", "You are about to Change the Default " & s3GBCode.cnstVATNAME & " value for the System. Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then
                    'set the default value
                    Dim iRow As Integer = GridViewVAT.FocusedRowHandle

                    Dim comNew As New OleDb.OleDbCommand
                    ' The first statement flags the chosen row 'True' and the second clears every
                    ' other row, so one default remains.
                    Dim Sql As String = "UPDATE s3EXTERNAL SET eDEFRATE='True' WHERE SYSID=" & lblVATID.Text & ";"
                    Sql = Sql & "UPDATE s3EXTERNAL SET eDEFRATE='False' WHERE SYSID<>" & lblVATID.Text
                    comNew.Connection = myDad.myOleConnection
                    comNew.CommandText = Sql
                    Try
                        comNew.ExecuteScalar()
                        ' The cached default rate is reloaded from the row now flagged 'True', so
                        ' later calculations elsewhere use the new value.
                        s3GBCode.cnstVATVALUE = s3GBCode.GetDouble("eVALUE", "s3EXTERNAL", "eDEFRATE='True'", myDad)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "Error Setting the Default Value.", "Error", True, True)
                    End Try
                    RefreshVATList()
                    ' Restores the focus to the row handle saved before the refresh rebound the
                    ' grid.
                    GridViewVAT.FocusedRowHandle = iRow
                    'audit
                    Sql = "INSERT INTO agCURRENCIESAUDIT (SYSCURRAUDIT,iUSERID,dDATETIME,sDESC,SYSCURRENCIES) VALUES ("
                    Sql = Sql & s3GBCode.GetNewSeed(myDad).ToString & ","
                    Sql = Sql & myDad.UserId.ToString & ",?,?,"
                    Sql = Sql & lblVATID.Text & ")"
                    comNew.Connection = myDad.myOleConnection
                    comNew.CommandText = Sql
                    comNew.Parameters.Clear()
                    comNew.Parameters.AddWithValue("@dDATETIME", Format(Now, s3GBCode.cnstDTBINFORMAT & " HH:mm"))
                    comNew.Parameters.AddWithValue("@sDESC", "UPDATE: " & txtVATCode.Text & " SET AS DEFAULT " & s3GBCode.cnstVATNAME & " VALUE")
                    Try
                        comNew.ExecuteScalar()
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub btnRemoveVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveVAT.Click
        ' Removal of tax rates only shows this notice. Nothing is deleted.
        s3GBCode.cMsgBoxOK("Ok", "Option not yet available.", "Information", False, False)
    End Sub

    Private Sub lblVATID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVATID.Click

    End Sub
#End Region
#Region "Help Interrogation"
    ''' <summary>
    ''' Shown on MouseHover for any control hooked up at load. The help entry is looked up by form
    ''' name and control name, and the control's own text, when present, becomes the title.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'user has hovered over a control
        Dim sTtlText As String
        Try
            ' Late-bound access. A sender whose text cannot be read falls back to the default
            ' title.
            sTtlText = sender.text
        Catch ex As Exception
            sTtlText = "Help"
        End Try
        If sTtlText = "" Then
            'no text on the control so use a default title
            sTtlText = "Help"
        End If
        ' sender.Name is also late-bound, so the sender must expose a Name property.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sTtlText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, recursing into any control that has children, so
    ''' controls nested in group boxes and panels also get hover help.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        'this procedure for every control on the parent
        Dim ctlObjects As Control
        For Each ctlObjects In ParentCont.Controls
            'if the control has child controls then call self to itterate them
            If ctlObjects.Controls.Count > 0 Then ItterateControls(ctlObjects)
            Try
                ' Each call adds another handler. Walking the same controls twice would make help
                ' fire twice per hover.
                AddHandler ctlObjects.MouseHover, AddressOf DoHelp

            Catch ex As Exception

            End Try

        Next
    End Sub
    ''' <summary>
    ''' Runs once when the form loads, so controls created later are not hooked up to hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'this procedure goes thru every control on the form and hooks up the hover help
        ItterateControls(Me)
    End Sub
#End Region
End Class
