' A maintenance form for the dispatch types held in agDISPATCHTYPES. PopDispTypes loads them into
' a grid through myDad's OleDb connection. Each change of the focused row makes ShowDetails read
' the full record through myDad's ADODB connection and fill the edit controls. Add, update and
' remove build SQL against that row and then reload the grid. The linked product is chosen in a
' separate results panel (pCodes) and kept as text in lblSTOCKID and lblRANGEID, where "0" means
' no product is linked. Add and update both pass through DetailError first.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Controls

Public Class frmDispTypes
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' myDad supplies both database connections used here and is passed to every shared helper
    ''' (GetNewSeed, GetID, GetText, ShowHelp, DelUserScreen).
    ''' </summary>
    Public myDad As BELLEROPHON.frmBellerophon
    ''' <summary>
    ''' Only bDispTypes is touched on myMum, and it is cleared when this form is disposed.
    ''' </summary>
    Public myMum As BELLEROPHON.frmBellerophon
    Public MainForm As Form

    ''' <summary>
    ''' The owner calls this after creating the form to fill the grid and put the cursor in the name
    ''' box.
    ''' </summary>
    Public Sub FormStart()

        PopDispTypes()
        txtName.Focus()

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try so a failure in the first, such as myMum never being set,
    ''' does not skip DelUserScreen; errors are swallowed.
    ''' </summary>
    Private Sub frmDispTypes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            myMum.bDispTypes = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Hover handler for every control; the control's Text becomes the help title, with "Help" used
    ''' when Text can't be read or is empty, and the form and control names pick the topic.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sText As String

        Try
            ' sender is typed Object, so Text is late bound and throws for objects without it; the
            ' Catch supplies the fallback.
            sText = sender.text
        Catch ex As Exception
            sText = "Help"
        End Try

        If sText = "" Then sText = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, sText, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, so controls nested inside panels also get the hover
    ''' handler, not just the form's direct children.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim aControl As Control
        For Each aControl In ParentCont.Controls
            If aControl.Controls.Count > 0 Then ItterateControls(aControl)
            Try
                AddHandler aControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ItterateControls(Me)

    End Sub

    ''' <summary>
    ''' Reloads the grid sorted by name. Column indexes follow the SELECT order: 0 ID (hidden but
    ''' still read by name "ID" elsewhere), 1 Name, 2 Desc, 3 Code, so reordering the SELECT changes
    ''' which column is hidden.
    ''' </summary>
    Private Sub PopDispTypes()

        Dim sSQL As String = ""
        Dim da As OleDbDataAdapter
        Dim dt As DataTable

        '' Set up SQL command to retrieve the ref/description from the database
        sSQL = ""
        ' Desc is bracketed because DESC is an SQL keyword.
        sSQL = "SELECT SYSDISPATCHTYPES AS ID, sNAME as Name, sDESC as [Desc], sCODE as Code FROM agDISPATCHTYPES ORDER BY sNAME ASC"

        '' Create the data adapter and connect to the database
        da = New OleDbDataAdapter(sSQL, myDad.myOleConnection)

        '' Fill the data table with the results
        dt = New DataTable("DispTypes")
        ' Fill opens the connection itself if it is closed and returns it to that state
        ' afterwards.
        da.Fill(dt)

        '' bind the table to the list control
        GridDispTypes.DataSource = dt
        GridViewDispTypes.Columns(0).Visible = False
        GridViewDispTypes.Columns(1).Width = 100
        GridViewDispTypes.Columns(2).Width = 150
        GridViewDispTypes.Columns(3).Width = 50

    End Sub

    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click

        PopDispTypes()

    End Sub

    ''' <summary>
    ''' The new key comes from GetNewSeed as a literal, name, description and code are bound
    ''' parameters, and the numbers and link ids are joined in as text. OleDb parameters are
    ''' positional, so the three ? are filled in the order the values are added and the @ names are
    ''' ignored.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click

        Dim sSQL As String = ""
        Dim oComm As New OleDbCommand

        If DetailError(False) = False Then
            sSQL = "INSERT INTO agDISPATCHTYPES (SYSDISPATCHTYPES,sNAME,sDESC,sCODE,fMAXWEIGHT,fMAXDIMX,fMAXDIMY,fMAXDIMZ,fPRICE,iSTOCKID,iRANGEID) VALUES ("
            sSQL &= GetNewSeed(myDad).ToString & ","
            sSQL &= "?,"
            sSQL &= "?,"
            sSQL &= "?,"
            sSQL &= seMaxWeight.Value.ToString & ","
            sSQL &= seX.Value.ToString & ","
            sSQL &= seY.Value.ToString & ","
            sSQL &= seZ.Value.ToString & ","
            sSQL &= sePrice.Value.ToString & ","
            ' The link ids come from the label text; DetailError rejects a STOCKID of "0" but does
            ' not check RANGEID.
            sSQL &= lblSTOCKID.Text & ","
            sSQL &= lblRANGEID.Text & ")"

            oComm.CommandText = sSQL
            oComm.Parameters.AddWithValue("@sNAME", txtName.Text)
            oComm.Parameters.AddWithValue("@sDESC", txtDesc.Text)
            oComm.Parameters.AddWithValue("@sCODE", txtCode.Text)
            oComm.Connection = myDad.myOleConnection
            Try
                ' The scalar result is ignored. On failure only a message appears, so the entered
                ' values remain for another try.
                oComm.ExecuteScalar()
                PopDispTypes()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error adding the new dispatch type.", "Error", False, False)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns True when the input is invalid. Each check runs only if all earlier ones passed, so
    ''' just the first problem is reported and focused. For example, an empty name with a zero price
    ''' reports only the name.
    ''' </summary>
    Private Function DetailError(ByVal bUpdate As Boolean) As Boolean

        DetailError = False
        Dim sError As String = ""

        '' Name
        If DetailError = False Then
            ' Trim makes a name of only spaces count as empty.
            If Trim(txtName.Text) = "" Then
                DetailError = True
                sError = "You must enter a name for the dispatch type."
                txtName.Focus()
            End If
        End If
        '' Desc
        If DetailError = False Then
            If Trim(txtDesc.Text) = "" Then
                DetailError = True
                sError = "You must enter a description for the dispatch type."
                txtDesc.Focus()
            End If
        End If

        '' Code
        If DetailError = False Then
            If Trim(txtCode.Text) = "" Then
                DetailError = True
                sError = "You must enter a code for the dispatch type."
                txtCode.Focus()
            End If
        End If
        '' Check the code is not already in use
        If DetailError = False Then
            ' On update the focused row's own ID is excluded, so saving a record with its code
            ' unchanged is not reported as a duplicate; a nonzero GetID result means another row
            ' already has the code.
            If bUpdate Then
                If GetID("SYSDISPATCHTYPES", "agDISPATCHTYPES", "sCODE='" & CheckString(txtCode.Text) & "' AND SYSDISPATCHTYPES <>" & GridViewDispTypes.GetRowCellValue(GridViewDispTypes.FocusedRowHandle, "ID").ToString, myDad) <> 0 Then
                    DetailError = True
                    sError = "The code you are trying to add already exists. Please check and try again."
                    txtCode.Focus()
                End If
            Else
                If GetID("SYSDISPATCHTYPES", "agDISPATCHTYPES", "sCODE='" & CheckString(txtCode.Text) & "'", myDad) <> 0 Then
                    DetailError = True
                    sError = "The code you are trying to add already exists. Please check and try again."
                    txtCode.Focus()
                End If
            End If
        End If

        '' Max Weight
        If DetailError = False Then
            ' Only an exact zero is rejected here; the same applies to the dimensions and price
            ' below.
            If seMaxWeight.Value = 0 Then
                DetailError = True
                sError = "The maximum weight cannot be 0."
                seMaxWeight.Focus()
            End If
        End If
        '' Max X
        If DetailError = False Then
            If seX.Value = 0 Then
                DetailError = True
                sError = "The maximum X Dimension cannot be 0."
                seX.Focus()
            End If
        End If
        '' Max Y
        If DetailError = False Then
            If seY.Value = 0 Then
                DetailError = True
                sError = "The maximum Y Dimension cannot be 0."
                seY.Focus()
            End If
        End If
        '' Max Z
        If DetailError = False Then
            If seZ.Value = 0 Then
                DetailError = True
                sError = "The maximum Z Dimension cannot be 0."
                seZ.Focus()
            End If
        End If
        '' Price
        If DetailError = False Then
            If sePrice.Value = 0 Then
                DetailError = True
                sError = "The price cannot be 0."
                sePrice.Focus()
            End If
        End If

        '' Link to product code
        If DetailError = False Then
            ' "0" is the value ClearDetails and the cancel button leave in the label, meaning no
            ' product has been chosen.
            If lblSTOCKID.Text = "0" Then
                DetailError = True
                sError = "You must link the dispatch type to a product."
                txtProdCode.Focus()
            End If
        End If

        If DetailError Then
            cMsgBoxOK("Ok", sError, "Information", False, False)
        End If

    End Function

    Private Sub txtProdCode_ButtonPressed(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtProdCode.ButtonPressed

        SearchProdCode()

    End Sub

    ''' <summary>
    ''' Exact mode matches sOURCODE to the typed text with one parameter. Fuzzy mode wraps the text
    ''' in % and matches it against the code and both description columns with three parameters. The
    ''' results replace the edit panel until a code is used or the search is cancelled.
    ''' </summary>
    Private Sub SearchProdCode()

        Dim sSearch As String
        Dim sSQL As String
        Dim sWHERE As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable

        ' A blank search does nothing, and the current results and panels are left as they were.
        If Trim(txtProdCode.Text) = "" Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        sSearch = txtProdCode.Text
        sWHERE = ""

        If chkUseFuzzy.Checked = False Then
            sWHERE = "WHERE sOURCODE = ?"
        Else
            ' Parentheses keep the OR group intact once the AND filters are appended after it.
            sWHERE = "WHERE (sOURCODE LIKE ? OR sSHORTDESC LIKE ? OR sDESCRIPTION LIKE ?) "
        End If

        sSQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID AS ID, s3RANGES.SYSID as RANGEID, sOURCODE AS Code, sSHORTDESC as [Desc], rRANGENAME as Range, sLISTPRICE AS Price "
        sSQL &= "FROM s3RANGES RIGHT OUTER JOIN "
        sSQL &= "s3STOCKRANGECOSTING ON s3RANGES.SYSID = s3STOCKRANGECOSTING.sRANGEID RIGHT OUTER JOIN "
        ' sWHERE sits directly after the joins, so the WHERE clause always starts with the search
        ' condition and the publish and availability filters follow it.
        sSQL &= "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " & sWHERE & " AND sPUBLISH='True' AND rAVAILABLE='True' "
        sSQL &= "ORDER BY sOURCODE ASC,rRANGENAME ASC"

        '' Create the data adapter and connect to the database
        da = New OleDbDataAdapter(sSQL, myDad.myOleConnection)
        ' The number of values added must match the ? count of the chosen mode: one for exact,
        ' three for fuzzy.
        If chkUseFuzzy.Checked = False Then
            da.SelectCommand.Parameters.AddWithValue("@sOURCODE", sSearch)
        Else
            da.SelectCommand.Parameters.AddWithValue("@sOURCODE", "%" & sSearch & "%")
            da.SelectCommand.Parameters.AddWithValue("@sSHORTDESC", "%" & sSearch & "%")
            da.SelectCommand.Parameters.AddWithValue("@sDESCRIPTION", "%" & sSearch & "%")
        End If

        '' Fill the data table with the results
        dt = New DataTable("Codes")
        da.Fill(dt)

        '' bind the table to the list control
        GridCodes.DataSource = dt
        ' ID and RANGEID are hidden but stay in the data so btnUseCode can read them by name.
        GridViewCodes.Columns(0).Visible = False
        GridViewCodes.Columns(1).Visible = False
        GridViewCodes.Columns(2).Width = 100
        GridViewCodes.Columns(3).Width = 200
        GridViewCodes.Columns(4).Width = 150
        GridViewCodes.Columns(5).Width = 50

        ' The count is of result rows, so a product appearing in several ranges is counted once
        ' per range row.
        lblRecCount.Text = dt.Rows.Count.ToString & " Found."

        pControls.Visible = False
        pCodes.Visible = True

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub txtProdCode_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProdCode.EditValueChanged

    End Sub

    ''' <summary>
    ''' Leaves the results panel and resets both link ids to "0", so any earlier link is dropped
    ''' even though the product code text stays in the box.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        pControls.Visible = True
        pCodes.Visible = False

        lblSTOCKID.Text = "0"
        lblRANGEID.Text = "0"

    End Sub

    Private Sub btnClearDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearDetails.Click

        ClearDetails()

    End Sub

    ''' <summary>
    ''' Zero values and empty text are exactly what DetailError rejects, so a cleared form must be
    ''' filled in completely before Add succeeds.
    ''' </summary>
    Private Sub ClearDetails()

        txtName.Text = ""
        txtDesc.Text = ""
        txtCode.Text = ""
        seMaxWeight.Value = 0
        seX.Value = 0
        seY.Value = 0
        seZ.Value = 0
        sePrice.Value = 0
        txtProdCode.Text = ""
        lblSTOCKID.Text = "0"
        lblRANGEID.Text = "0"

        txtName.Focus()

    End Sub

    ''' <summary>
    ''' Copies the focused result row into the edit panel: the code into the box, and the stock and
    ''' range ids into the labels that the add and update SQL read. A negative handle means no data
    ''' row is focused.
    ''' </summary>
    Private Sub btnUseCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseCode.Click

        If GridViewCodes.FocusedRowHandle < 0 Then Exit Sub
        txtProdCode.Text = GridViewCodes.GetRowCellValue(GridViewCodes.FocusedRowHandle, "Code")
        lblSTOCKID.Text = GridViewCodes.GetRowCellValue(GridViewCodes.FocusedRowHandle, "ID")
        lblRANGEID.Text = GridViewCodes.GetRowCellValue(GridViewCodes.FocusedRowHandle, "RANGEID")

        pControls.Visible = True
        pCodes.Visible = False

    End Sub

    ''' <summary>
    ''' Enter in the product box runs the same search as its button.
    ''' </summary>
    Private Sub txtProdCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProdCode.KeyDown

        If e.KeyCode = Keys.Enter Then

            SearchProdCode()

        End If

    End Sub

    Private Sub GridViewDispTypes_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewDispTypes.FocusedRowChanged

        ShowDetails()

    End Sub

    ''' <summary>
    ''' Reads the whole record through an ADODB recordset on myDad.myConnection. A keyset cursor is
    ''' used so RecordCount returns the real count, where a forward-only cursor would give -1. Any
    ''' read error, such as a null field, shows one message. The Finally closes the recordset only
    ''' if it is still open.
    ''' </summary>
    Private Sub ShowDetails()

        Dim sSQL As String
        Dim rs As ADODB.Recordset = Nothing

        If GridViewDispTypes.FocusedRowHandle >= 0 Then

            Try
                sSQL = ""
                rs = New ADODB.Recordset

                sSQL = "SELECT * FROM agDISPATCHTYPES WHERE SYSDISPATCHTYPES=" & GridViewDispTypes.GetRowCellValue(GridViewDispTypes.FocusedRowHandle, "ID").ToString
                rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If rs.RecordCount > 0 Then
                    txtName.Text = rs("sNAME").Value
                    txtDesc.Text = rs("sDESC").Value
                    txtCode.Text = rs("sCODE").Value
                    seMaxWeight.Value = rs("fMAXWEIGHT").Value
                    seX.Value = rs("fMAXDIMX").Value
                    seY.Value = rs("fMAXDIMY").Value
                    seZ.Value = rs("fMAXDIMZ").Value
                    sePrice.Value = rs("fPRICE").Value
                    ' The product code is not stored on the dispatch type, so it is looked up from
                    ' s3STOCKDESCRIPTION by the saved stock id.
                    txtProdCode.Text = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & rs("iSTOCKID").Value.ToString, myDad)
                    lblSTOCKID.Text = rs("iSTOCKID").Value
                    lblRANGEID.Text = rs("iRANGEID").Value

                    txtName.Focus()
                End If

            Catch ex As Exception
                cMsgBoxOK("Ok", "Error showing the dispatch type details.", "Error", False, False)
            Finally
                If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            End Try

        End If

    End Sub

    Private Sub GridCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCodes.Click

    End Sub

    Private Sub GridViewCodes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewCodes.DoubleClick

        ' A double-click on a result row acts like pressing Use Code.
        If GridViewCodes.FocusedRowHandle >= 0 Then btnUseCode.PerformClick()

    End Sub

    ''' <summary>
    ''' i stores the focused position so the grid can refocus it after the reload. Because the grid
    ''' is sorted by name, a rename can move the record, and position i may then show a different
    ''' row.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim sSQL As String = ""
        Dim oComm As New OleDbCommand
        Dim i As Integer

        i = GridViewDispTypes.FocusedRowHandle
        If i < 0 Then Exit Sub

        If DetailError(True) = False Then
            sSQL = "UPDATE agDISPATCHTYPES SET "
            sSQL &= "sNAME=?,"
            sSQL &= "sDESC=?,"
            sSQL &= "sCODE=?,"
            sSQL &= "fMAXWEIGHT=" & seMaxWeight.Value.ToString & ","
            sSQL &= "fMAXDIMX=" & seX.Value.ToString & ","
            sSQL &= "fMAXDIMY=" & seY.Value.ToString & ","
            sSQL &= "fMAXDIMZ=" & seZ.Value.ToString & ","
            sSQL &= "fPRICE=" & sePrice.Value.ToString & ","
            sSQL &= "iSTOCKID=" & lblSTOCKID.Text & ","
            sSQL &= "iRANGEID=" & lblRANGEID.Text
            ' The WHERE uses the same focused-row ID that DetailError(True) excluded from the
            ' duplicate-code check.
            sSQL &= " WHERE SYSDISPATCHTYPES=" & GridViewDispTypes.GetRowCellValue(GridViewDispTypes.FocusedRowHandle, "ID").ToString

            oComm.CommandText = sSQL
            oComm.Parameters.AddWithValue("@sNAME", txtName.Text)
            oComm.Parameters.AddWithValue("@sDESC", txtDesc.Text)
            oComm.Parameters.AddWithValue("@sCODE", txtCode.Text)
            oComm.Connection = myDad.myOleConnection
            Try
                oComm.ExecuteScalar()
                PopDispTypes()
                GridViewDispTypes.FocusedRowHandle = i
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error adding the new dispatch type.", "Error", False, False)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Removal is refused while any agSTOCKPOSTDETAILS row has sPOSTTYPE equal to this ID.
    ''' Otherwise the user is asked to confirm first.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Dim sSQL As String
        Dim oComm As OleDbCommand

        '' If no record selected then exit
        If GridViewDispTypes.FocusedRowHandle < 0 Then Exit Sub

        '' Check if the dispatch type is used in any stock items
        If GetID("SYSSTOCKPOSTDETAILS", "agSTOCKPOSTDETAILS", "sPOSTTYPE=" & GridViewDispTypes.GetRowCellValue(GridViewDispTypes.FocusedRowHandle, "ID").ToString, myDad) <> 0 Then
            cMsgBoxOK("Ok", "This dispatch type cannot be removed as it has been assigned to 1 or more stock items.", "Information", False, False)
            Exit Sub
        End If


        ' The delete goes ahead only when cMsgBox returns 1, which this code treats as the Yes
        ' button.
        If cMsgBox("Yes", "No", "Are you sure you want to remove the selected dispatch type?", "Please Confirm", False, False) = 1 Then

            oComm = New OleDbCommand
            sSQL = "DELETE FROM agDISPATCHTYPES WHERE SYSDISPATCHTYPES=" & GridViewDispTypes.GetRowCellValue(GridViewDispTypes.FocusedRowHandle, "ID").ToString
            oComm.Connection = myDad.myOleConnection
            oComm.CommandText = sSQL
            Try
                oComm.ExecuteScalar()
                PopDispTypes()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the dispatch type.", "Error", False, False)
            End Try

        End If

    End Sub
End Class
