''' <summary>
''' Maintains a table of sales order levels shown in a DevExpress grid, letting the user add, rename
''' and remove entries through the txtName box. The host sets the four name fields and calls
''' PopList, after which each button handler validates, runs an OleDb command on the parent form's
''' connection, then calls PopList again to reload the grid. Selecting a grid row copies its name
''' into txtName, so Change and Remove act on the focused row. On load, every control gets a hover
''' handler that shows help.
''' </summary>
Public Class ucSalesOrdLevels
    ''' <summary>
    ''' Supplies myOleConnection for every query here and is passed to the help and message
    ''' routines, so it must be set before the control is used.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' These table and column names are concatenated into SQL text, so they must match real names
    ''' in the database.
    ''' </summary>
    Public sTableName As String
    Public sTypeField As String
    Public sIDFIELD As String
    Public sOrdTypeField As String


    ''' <summary>
    ''' Uses the hovered control's Text as the help topic, falling back to "Help" when Text is empty
    ''' or reading it throws on the late-bound sender.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sField As String

        Try
            sField = sender.text
        Catch ex As Exception
            sField = "Help"
        End Try
        If sField = "" Then sField = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sField, Nothing)

    End Sub

    ''' <summary>
    ''' Recurses into containers first so controls nested at any depth also get the hover handler;
    ''' controls that refuse the handler are skipped.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim tCont As Control
        For Each tCont In ParentCont.Controls
            If tCont.Controls.Count > 0 Then Call ItterateControls(tCont)
            Try
                AddHandler tCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub


    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub

    ''' <summary>
    ''' Binds a fresh DataTable each call, sorted by name; the ID column is hidden after binding, so
    ''' sIDField must match a returned column name.
    ''' </summary>
    Public Sub PopList(ByVal sTable As String, ByVal sField As String, ByVal sIDField As String)

        Dim sSQL As String = ""
        sSQL = "SELECT " & sIDField & "," & sField & " FROM " & sTable & " ORDER BY " & sField & " ASC "
        Dim adp As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        Dim oTable As New DataTable("Levels")
        adp.Fill(oTable)
        gcLevels.DataSource = oTable
        gvLevels.Columns(sIDField).Visible = False

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        If IsTypeOK(False) = True Then

            Dim cmdInsert As New OleDb.OleDbCommand
            Dim sSQL As String = ""
            sSQL = "INSERT INTO " & sTableName & " (" & sIDFIELD & "," & sTypeField & ") VALUES ("
            ' The new ID is written into the SQL as a literal, while the name goes in through the
            ' single ? placeholder; OleDb binds by position, so the "@Name" label is not what
            ' matches it.
            sSQL = sSQL & s3GBCode.GetNewSeed(myDad).ToString & ","
            sSQL = sSQL & "?)"
            cmdInsert.CommandText = sSQL
            cmdInsert.Parameters.AddWithValue("@Name", txtName.Text)
            cmdInsert.Connection = myDad.myOleConnection
            cmdInsert.ExecuteScalar()

            PopList(sTableName, sTypeField, sIDFIELD)

        End If

    End Sub

    ''' <summary>
    ''' bUpdate only changes the wording of the message. A blank name after trimming fails first,
    ''' then a duplicate name; either failure shows one message box and returns False.
    ''' </summary>
    Private Function IsTypeOK(ByVal bUpdate As Boolean) As Boolean

        Dim bIsOK As Boolean = True
        Dim sMsg As String = ""
        Dim sUp As String = "add"

        If bIsOK = True Then
            If Trim(txtName.Text) = "" Then
                bIsOK = False
                sMsg = "The new order level cannot be blank."
            End If
        End If

        If bIsOK = True Then
            If bUpdate = True Then
                sUp = " change "
            End If

            ' Quotes are doubled so a name such as O'Neil becomes O''Neil in the criteria; a
            ' nonzero result counts as an existing match, so renaming a row to its current name is
            ' also rejected.
            If s3GBCode.GetID(sIDFIELD, sTableName, sTypeField & "='" & Replace(txtName.Text, "'", "''") & "'", myDad) <> 0 Then
                bIsOK = False
                sMsg = "The new order level you are trying to " & sUp & " already exists."

            End If

        End If

        If bIsOK = False Then
            s3GBCode.cMsgBoxOK("Ok", sMsg & " Please check and amend.", "Information", False, False)
        End If

        Return bIsOK

    End Function

    Private Sub gvLevels_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvLevels.FocusedRowChanged

        Try
            ' Any error from reading the focused cell is ignored, leaving txtName as it was.
            txtName.Text = gvLevels.GetRowCellValue(gvLevels.FocusedRowHandle, sTypeField)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        ' With no focused row there is no ID to act on.
        If gvLevels.GetRowCellValue(gvLevels.FocusedRowHandle, sIDFIELD) Is Nothing Then Exit Sub
        Dim bCanGo As Boolean = False
        ' A nonzero lookup on this level's ID in s3ORDERTYPE means orders use it; bCanGo becoming
        ' True here is what blocks the delete.
        If s3GBCode.GetID(sOrdTypeField, "s3ORDERTYPE", sOrdTypeField & "=" & gvLevels.GetRowCellValue(gvLevels.FocusedRowHandle, sIDFIELD).ToString, myDad) <> 0 Then
            bCanGo = True
            s3GBCode.cMsgBoxOK("Ok", "This order level cannot be removed as it has been used on orders and must be retained.", "Information", False, False)
        End If

        If bCanGo = False Then
            ' A return of 1 is treated as the Yes button.
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove this order level?", "Please Confirm", False, False) = 1 Then

                Dim cmdDelete As New OleDb.OleDbCommand
                Dim sSQL As String = ""
                sSQL = "DELETE FROM " & sTableName & " WHERE " & sIDFIELD & "=" & gvLevels.GetRowCellValue(gvLevels.FocusedRowHandle, sIDFIELD).ToString
                cmdDelete.Connection = myDad.myOleConnection
                cmdDelete.CommandText = sSQL
                cmdDelete.ExecuteScalar()

                PopList(sTableName, sTypeField, sIDFIELD)

            End If

        End If

    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click

        If gvLevels.GetRowCellValue(gvLevels.FocusedRowHandle, sIDFIELD) Is Nothing Then Exit Sub
        If IsTypeOK(True) = True Then
            If s3GBCode.cMsgBox("Yes", "No", "Warning: Changing the name of the level may have an undesired affect on the system as some areas may rely on the name. Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then

                Dim cmdUpdate As New OleDb.OleDbCommand
                Dim sSQL As String = ""
                ' The row to update is chosen by the focused row's ID, while the new name comes
                ' from txtName.
                sSQL = "UPDATE " & sTableName & " SET " & sTypeField & "=? WHERE " & sIDFIELD & "=" & gvLevels.GetRowCellValue(gvLevels.FocusedRowHandle, sIDFIELD).ToString
                cmdUpdate.CommandText = sSQL
                cmdUpdate.Parameters.AddWithValue("@Name", txtName.Text)
                cmdUpdate.Connection = myDad.myOleConnection
                cmdUpdate.ExecuteScalar()

                PopList(sTableName, sTypeField, sIDFIELD)

            End If

        End If

    End Sub

    Private Sub txtName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.EditValueChanged

    End Sub

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress

        ' Typed apostrophes are discarded; pasted text can still contain them, which is why
        ' IsTypeOK doubles quotes.
        If e.KeyChar = "'" Then e.Handled = True

    End Sub

End Class
