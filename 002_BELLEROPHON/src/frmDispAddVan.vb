''' <summary>
''' Maintains the delivery vans stored in the s3DISPVANS table: it loads vans into a list view, and
''' loads van sizes and sales outlets into two combo boxes whose item order is mirrored by private
''' SYSID arrays. The owner must set myDad and then call FormStart, because every query runs on
''' myDad's connections. Double-clicking a van fills the edit fields through GetVanDetails and
''' enables Update. Save inserts a row and Update rewrites the selected one; both go through
''' SaveVan's validation and duplicate-name check, then ResetForm and a list reload. Deletion is
''' refused while the van appears in s3DISPSCHEDVANS, and disposing the form clears mymum's bAddVan
''' flag.
''' </summary>
Public Class frmDispAddVan

    ''' <summary>
    ''' Owning route screen; its bAddVan flag is set back to False when this form is disposed.
    ''' </summary>
    Public mymum As frmDispManageRoutes
    Public MainForm As Form
    ''' <summary>
    ''' Main form that supplies myConnection for ADO reads, myOleConnection for OleDb writes, and
    ''' UserId for the audit columns. It must be assigned before FormStart or any button is used.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Holds one SYSID per combo entry, so that a combo index can be turned into a database key.
    ''' </summary>
    Private Structure VANTYPES
        Friend SYSID As Long
    End Structure
    ''' <summary>
    ''' Entry i holds the SYSID of cboxVanSize item i, because both are filled in the same loop.
    ''' SaveVan indexes it with SelectedIndex.
    ''' </summary>
    Private arrVANTYPES() As VANTYPES
    ''' <summary>
    ''' Entry i holds the SYSID of cbOutlet item i. SaveVan finds the index by an exact match on the
    ''' outlet text.
    ''' </summary>
    Private arrOUTLETS() As VANTYPES
    ''' <summary>
    ''' Name as loaded by GetVanDetails, so that an update which keeps its own name does not fail
    ''' the duplicate-name check.
    ''' </summary>
    Private myOriginalVanName As String
    Private bVanNameChanged As Boolean = False

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        Dim myGradientX As Drawing.Drawing2D.LinearGradientBrush
        ' If the brush cannot be built, for example when the client area has zero size, the
        ' following lines fail silently instead of raising during paint.
        On Error Resume Next

        myGradientX = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is True, only the base background is painted.
        If bRemote = False Then
            e.Graphics.FillRectangle(myGradientX, Me.ClientRectangle)
        End If
        myGradientX.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a missing mymum does not stop DelUserScreen from
    ''' running. Tag is expected to hold the screen id as a Long.
    ''' </summary>
    Private Sub frmDispAddVan_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            mymum.bAddVan = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(CType(Me.Tag, Long), myDad, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on Load and applies the shared skin once.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Entry point the owner calls after assigning myDad. The three loaders do not depend on each
    ''' other.
    ''' </summary>
    Public Sub FormStart()
        PopVansLIST()
        PopVanSizes()
        PopOutlets()
    End Sub

    ''' <summary>
    ''' Rebuilds the van list. Column 0 of each row is the SYSID text, which GetVanDetails,
    ''' SaveVan's update path and btnDelVan read back as the key.
    ''' </summary>
    Private Sub PopVansLIST()
        Try
            Dim myRs As New ADODB.Recordset
            Dim Sql As String
            Sql = "SELECT * FROM s3DISPVANS"
            myRs.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim sId As Long
            Dim lviewItem As ListViewItem
            lviewVans.Items.Clear()
            ' The loop is driven by RecordCount, so an empty table leaves the list cleared.
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                For i As Int16 = 1 To myRs.RecordCount
                    sId = myRs.Fields("SYSID").Value
                    lviewItem = New ListViewItem(CStr(sId))
                    lviewItem.SubItems.Add(myRs.Fields("vNAME").Value)
                    lviewVans.Items.AddRange(New ListViewItem() {lviewItem})
                    myRs.MoveNext()
                Next
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Vans List.", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Adds each size name and its SYSID in the same pass, which keeps cboxVanSize indexes aligned
    ''' with arrVANTYPES. If the table is empty, the combo and the array keep their previous
    ''' contents.
    ''' </summary>
    Private Sub PopVanSizes()
        Try
            Dim myRs As New ADODB.Recordset
            Dim Sql As String
            Sql = "SELECT * FROM s3DISPVANSIZES"
            myRs.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If myRs.RecordCount > 0 Then
                ' ReDim takes an upper bound. With 3 sizes the array gets indexes 0 to 3, and
                ' index 3 is never filled.
                ReDim arrVANTYPES(myRs.RecordCount)
                myRs.MoveFirst()
                cboxVanSize.Items.Clear()
                For i As Int16 = 0 To myRs.RecordCount - 1
                    cboxVanSize.Items.Add(myRs.Fields("vVANSIZE").Value)
                    arrVANTYPES(i).SYSID = myRs.Fields("SYSID").Value
                    myRs.MoveNext()
                Next
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Van Sizes.", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as PopVanSizes, pairing outlet names in cbOutlet with arrOUTLETS. A cleared
    ''' outlet is later stored as -1 rather than as an index into this array.
    ''' </summary>
    Private Sub PopOutlets()
        Try
            Dim myRs As New ADODB.Recordset
            Dim Sql As String
            Sql = "SELECT * FROM s3SALESOUTLETS"
            myRs.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If myRs.RecordCount > 0 Then
                ReDim arrOUTLETS(myRs.RecordCount)
                myRs.MoveFirst()
                cbOutlet.Items.Clear()
                For i As Int16 = 0 To myRs.RecordCount - 1
                    cbOutlet.Items.Add(myRs.Fields("NAME").Value)
                    arrOUTLETS(i).SYSID = myRs.Fields("SYSID").Value
                    myRs.MoveNext()
                Next
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the outlets.", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the sizes every time the list opens, so sizes added elsewhere appear without
    ''' reopening the form.
    ''' </summary>
    Private Sub cboxVanSize_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVanSize.DropDown
        PopVanSizes()
    End Sub

    ''' <summary>
    ''' Swallows all typing so a size can only be picked from the list. The chosen SelectedIndex can
    ''' then index arrVANTYPES.
    ''' </summary>
    Private Sub cboxVanSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxVanSize.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Lets through only characters that Char.IsNumber accepts, plus Backspace. This keeps the
    ''' distance numeric before it is written as text into vDISTANCE.
    ''' </summary>
    Private Sub txtVanDistance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVanDistance.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar) <> System.Windows.Forms.Keys.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the distance box, applied to capacity.
    ''' </summary>
    Private Sub txtVanCapacity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVanCapacity.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar) <> System.Windows.Forms.Keys.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A return value of 1 is treated as the Yes answer here and in the other confirmations.
    ''' </summary>
    Private Sub btnNewVan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewVan.Click
        If cMsgBox("Yes", "No", "This will clear all current information. Continue?", "Confirm New Van") = 1 Then
            ResetForm()
        End If
    End Sub
    ''' <summary>
    ''' Clears every field and disables Delete and Update, so neither can act until a van is
    ''' selected again.
    ''' </summary>
    Private Sub ResetForm()
        txtVanName.Text = ""
        cboxVanSize.Text = ""
        txtVanDistance.Text = ""
        txtVanCapacity.Text = ""
        cbOutlet.SelectedIndex = -1
        cbOutlet.Text = ""
        txtAssignDriver.Text = ""
        txtAddedBy.Text = ""
        txtAddDate.Text = ""
        txtLastModBy.Text = ""
        txtLastModDate.Text = ""
        btnDelVan.Enabled = False
        btnUpdateVan.Enabled = False
        ' Must come after txtVanName is cleared, because clearing it fires TextChanged and sets
        ' the flag back to True.
        bVanNameChanged = False
        lviewVans.SelectedItems.Clear()
    End Sub

    Private Sub btnSaveVan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveVan.Click
        SaveVan("NEW", "Save", "Saved", "Saving")
    End Sub
    Private Sub btnUpdateVan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateVan.Click
        SaveVan("UPDATE", "Update", "Updated", "Updating")
    End Sub
    ''' <summary>
    ''' myStatus "NEW" inserts a row and any other value updates the selected row. The three message
    ''' words fill the confirm, success and error texts. Each check is gated on bErrFound, so only
    ''' the first failing rule shows a message.
    ''' </summary>
    Private Sub SaveVan(ByVal myStatus As String, ByVal myMsg1 As String, ByVal myMsg2 As String, ByVal myMsg3 As String)
        Dim bErrFound As Boolean = False
        Dim bMsg As Boolean = True
        If bErrFound = False Then
            If txtVanName.Text = "" Then
                bErrFound = True
                cMsgBoxOK("Ok", "You must enter a Van Name.", "Error")
            End If
        End If
        If bErrFound = False Then
            If cboxVanSize.Text = "" Then
                bErrFound = True
                cMsgBoxOK("Ok", "You must enter a Van Size.", "Error")
            End If
        End If
        If bErrFound = False Then
            If txtVanDistance.Text = "" Then
                bErrFound = True
                cMsgBoxOK("Ok", "You must enter a Van Distance.", "Error")
            End If
        End If
        If bErrFound = False Then
            If txtVanCapacity.Text = "" Then
                bErrFound = True
                cMsgBoxOK("Ok", "You must enter a Van Capacity.", "Error")
            End If
        End If
        If bErrFound = False Then
            ' GetVanDetails sets txtVanName, so this flag is True after a van is loaded. Updating
            ' "Van 1" with its name unchanged skips the lookup, while saving it as NEW still
            ' checks the name and finds "Van 1" already there.
            If bVanNameChanged = True Then
                If myStatus = "UPDATE" Then
                    If myOriginalVanName = txtVanName.Text Then
                        bMsg = False
                    End If
                End If
                If bMsg = True Then
                    Try
                        Dim myRs As New ADODB.Recordset
                        Dim SQL As String
                        ' Single quotes are doubled so that the name fits inside the SQL string
                        ' literal.
                        SQL = "SELECT * FROM s3DISPVANS WHERE vNAME='" & Replace(txtVanName.Text, "'", "''") & "'"
                        myRs.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        If myRs.RecordCount > 0 Then
                            bErrFound = True
                            cMsgBoxOK("Ok", "The Van Name you are trying to Add already exists.", "Error")
                        End If
                        myRs.Close()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Checking for Duplicate Van Names.", "Error")
                    End Try
                End If
            End If
        End If
        If bErrFound = False Then
            If cMsgBox("Yes", "No", "" & myMsg1 & " the Van Details?", "Confirm " & myMsg1) = 1 Then
                Try
                    Dim myCmd As New OleDb.OleDbCommand
                    Dim myConn As frmBellerophon = myDad
                    Dim SQL As String
                    Dim NewId As Long
                    Dim VanName As String = CleanString(txtVanName.Text)
                    Dim VanDriver As String = CleanString(txtAssignDriver.Text)
                    If myStatus = "NEW" Then
                        ' The SYSID for the new row comes from GetNewSeed rather than from the
                        ' database.
                        NewId = GetNewSeed(myDad).ToString
                        SQL = "INSERT INTO s3DISPVANS (SYSID,vNAME,vSIZE,vOUTLET,vDISTANCE,vCAPACITY,vDRIVER,vADDBY,vADDATE,"
                        SQL = SQL & "vMODBY,vMODATE) VALUES ("
                        SQL = SQL & NewId.ToString & ",'"
                        SQL = SQL & VanName & "',"
                        ' When no size item is selected, SelectedIndex is -1. The array access
                        ' then throws, and the Catch shows the saving error.
                        SQL = SQL & arrVANTYPES(cboxVanSize.SelectedIndex).SYSID.ToString & ","
                        ' The outlet key is found by matching the typed text exactly. An empty
                        ' outlet is stored as -1, the value GetVanDetails shows as a blank outlet.
                        If cbOutlet.Text <> "" Then
                            SQL = SQL & arrOUTLETS(cbOutlet.FindStringExact(cbOutlet.Text)).SYSID.ToString & ",'"
                        Else
                            SQL = SQL & "-1,'"
                        End If
                        SQL = SQL & Replace(txtVanDistance.Text, "'", "''") & "','"
                        SQL = SQL & Replace(txtVanCapacity.Text, "'", "''") & "','"
                        SQL = SQL & VanDriver & "',"
                        ' A new row records the current user as both adder and modifier, with the
                        ' same timestamp.
                        SQL = SQL & Str(myDad.UserId) & ",'"
                        ' Timestamps are written month first, while GetVanDetails displays them
                        ' day first.
                        SQL = SQL & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                        SQL = SQL & Str(myDad.UserId) & ",'"
                        SQL = SQL & Format(Now, "MM/dd/yyyy HH:mm") & "')"
                        myCmd.CommandText = SQL
                        myCmd.Connection = myConn.myOleConnection
                        ' The result is ignored. The call only runs the statement.
                        myCmd.ExecuteScalar()
                    Else
                        ' The key is column 0 of the selected row. Update is enabled only by a
                        ' double-click with a selection, and any selection change disables it
                        ' again.
                        NewId = lviewVans.SelectedItems(0).SubItems(0).Text
                        SQL = "UPDATE s3DISPVANS SET vNAME='" & VanName & "',"
                        SQL = SQL & "vSIZE=" & arrVANTYPES(cboxVanSize.SelectedIndex).SYSID.ToString & ","
                        If cbOutlet.Text <> "" Then
                            SQL = SQL & "vOUTLET=" & arrOUTLETS(cbOutlet.FindStringExact(cbOutlet.Text)).SYSID.ToString & ","
                        Else
                            SQL = SQL & "vOUTLET=-1,"
                        End If
                        SQL = SQL & "vDISTANCE='" & Replace(txtVanDistance.Text, "'", "''") & "',"
                        SQL = SQL & "vCAPACITY='" & Replace(txtVanCapacity.Text, "'", "''") & "',"
                        SQL = SQL & "vDRIVER='" & VanDriver & "',"
                        SQL = SQL & "vMODBY=" & Str(myDad.UserId) & ","
                        SQL = SQL & "vMODATE='" & Format(Now, "MM/dd/yyyy HH:mm") & "'"
                        SQL = SQL & " WHERE SYSID=" & NewId.ToString
                        myCmd.CommandText = SQL
                        myCmd.Connection = myConn.myOleConnection
                        myCmd.ExecuteScalar()
                    End If
                    cMsgBoxOK("Ok", "The Van details have been " & myMsg2 & ".", myMsg1 & " Complete")
                    ' Reset runs before the reload so the rebuilt list starts with no selection
                    ' and both edit buttons disabled.
                    ResetForm()
                    PopVansLIST()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error " & myMsg3 & " the Van Details.", "Error")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the van into the fields and enables Update, which stays enabled only until the
    ''' selection changes.
    ''' </summary>
    Private Sub lviewVans_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewVans.DoubleClick
        If lviewVans.SelectedItems.Count > 0 Then
            GetVanDetails()
            btnUpdateVan.Enabled = True
        Else
            btnUpdateVan.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Any selection change disables Update, so fields loaded for one van cannot be saved over a
    ''' different selected row.
    ''' </summary>
    Private Sub lviewVans_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewVans.SelectedIndexChanged
        If lviewVans.SelectedItems.Count > 0 Then
            btnDelVan.Enabled = True
            btnUpdateVan.Enabled = False
        Else
            btnDelVan.Enabled = False
            btnUpdateVan.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The two staff joins resolve the adder and the last modifier. LEFT OUTER JOINs keep the van
    ''' even when a size, outlet or staff row is missing, and isnull turns a missing outlet,
    ''' including -1, into an empty name.
    ''' </summary>
    Private Sub GetVanDetails()
        Try
            Dim myRs As New ADODB.Recordset
            Dim SQL As String

            SQL = "SELECT s3DISPVANS.SYSID, s3DISPVANS.vNAME AS VNAME, s3DISPVANS.vSIZE AS VSIZE, s3DISPVANS.vDISTANCE AS VDIST, "
            SQL = SQL & "s3DISPVANS.vCAPACITY as VCAPACITY, s3DISPVANS.vDRIVER AS VDRIVER, s3DISPVANS.vADDBY, s3DISPVANS.vADDATE as ADATE, "
            SQL = SQL & "s3DISPVANS.vMODBY, s3DISPVANS.vMODATE as MDATE, s3DISPVANSIZES.SYSID AS VS_SYSID, "
            SQL = SQL & "s3STAFF.FORENAME AS AFORENAME, s3STAFF.SURNAME AS ASURNAME, s3STAFF_1.FORENAME AS MFORENAME, "
            SQL = SQL & "s3STAFF_1.SURNAME AS MSURNAME, s3DISPVANSIZES.vVANSIZE AS VSIZENAME,isnull(s3SALESOUTLETS.NAME,'') as OUTNAME FROM s3DISPVANS LEFT OUTER JOIN "
            SQL = SQL & "s3STAFF ON s3DISPVANS.vADDBY = s3STAFF.USERid LEFT OUTER JOIN "
            SQL = SQL & "s3STAFF AS s3STAFF_1 ON s3DISPVANS.vMODBY = s3STAFF_1.USERid LEFT OUTER JOIN "
            SQL = SQL & "s3DISPVANSIZES ON s3DISPVANS.vSIZE = s3DISPVANSIZES.SYSID LEFT OUTER JOIN s3SALESOUTLETS ON s3DISPVANS.vOUTLET=s3SALESOUTLETS.SYSID "
            SQL = SQL & "WHERE s3DISPVANS.SYSID=" & lviewVans.SelectedItems(0).SubItems(0).Text

            myRs.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The original name is stored before txtVanName is set, because setting it fires
            ' TextChanged and marks the name as changed.
            myOriginalVanName = myRs.Fields("VNAME").Value
            txtVanName.Text = myRs.Fields("VNAME").Value
            cboxVanSize.Text = FixNull(myRs.Fields("VSIZENAME").Value)
            ' With no outlet, the combo text is blanked, so a later save sees empty text and
            ' writes -1.
            If myRs.Fields("OUTNAME").Value = "" Then
                cbOutlet.SelectedIndex = 0
                cbOutlet.Text = ""
            Else
                cbOutlet.Text = myRs.Fields("OUTNAME").Value
            End If
            txtVanDistance.Text = myRs.Fields("VDIST").Value
            txtVanCapacity.Text = myRs.Fields("VCAPACITY").Value
            txtAssignDriver.Text = FixNull(myRs.Fields("VDRIVER").Value)
            txtAddedBy.Text = myRs.Fields("AFORENAME").Value + " " + myRs.Fields("ASURNAME").Value
            txtAddDate.Text = Format(myRs.Fields("ADATE").Value, "dd/MM/yyyy HH:mm")
            txtLastModBy.Text = myRs.Fields("MFORENAME").Value + " " + myRs.Fields("MSURNAME").Value
            txtLastModDate.Text = Format(myRs.Fields("MDATE").Value, "dd/MM/yyyy HH:mm")
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Getting the Van Details.", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Any row in s3DISPSCHEDVANS for this van blocks the delete before the user is asked to
    ''' confirm.
    ''' </summary>
    Private Sub btnDelVan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelVan.Click
        If lviewVans.SelectedItems.Count > 0 Then
            Dim Sql As String = ""
            Dim myRs As New ADODB.Recordset
            Dim bAssigned As Boolean = False
            Sql = "SELECT * FROM s3DISPSCHEDVANS WHERE vVANID=" & lviewVans.SelectedItems(0).SubItems(0).Text
            myRs.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If myRs.RecordCount > 0 Then
                bAssigned = True
            End If
            myRs.Close()
            If bAssigned = False Then
                If cMsgBox("Yes", "No", "Delete this Van Assignment?", "Comfirm Delete") = 1 Then
                    Try
                        Dim mySql As String = ""
                        Dim myCmd As New OleDb.OleDbCommand
                        Dim myConn As frmBellerophon = myDad
                        mySql = "DELETE FROM s3DISPVANS WHERE SYSID=" & lviewVans.SelectedItems(0).SubItems(0).Text
                        myCmd.CommandText = mySql
                        myCmd.Connection = myConn.myOleConnection
                        myCmd.ExecuteScalar()
                        ' The form is reset and the list reloaded before the success message, so
                        ' the deleted van is already gone from the list.
                        ResetForm()
                        PopVansLIST()
                        cMsgBoxOK("Ok", "The Details for the Van have been Deleted.", "Delete Complete")

                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Deleting the Van Details.", "Error")
                    End Try
                End If
            Else
                cMsgBoxOK("Ok", "You cannot Delete this Van as it has been Assigned.", "Delete Aborted")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloading clears the selection, so Delete is disabled to match.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopVansLIST()
        btnDelVan.Enabled = False
    End Sub

    ''' <summary>
    ''' Fires both when the user types and when code sets the text, which is why ResetForm clears
    ''' the flag afterwards.
    ''' </summary>
    Private Sub txtVanName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVanName.TextChanged
        bVanNameChanged = True
    End Sub

    ''' <summary>
    ''' Unlike the sizes, outlets are loaded from the drop-down only when the list is empty.
    ''' </summary>
    Private Sub cbOutlet_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbOutlet.DropDown
        If cbOutlet.Items.Count = 0 Then PopOutlets()
    End Sub

    Private Sub cboxVanSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxVanSize.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The caption is read late-bound from the sender's Text. It falls back to "Help" when the
    ''' sender has no Text or its Text is empty, then the form and control names are passed to
    ''' ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sCaption As String
        Try
            sCaption = sender.text
        Catch ex As Exception
            sCaption = "Help"
        End Try
        If sCaption = "" Then
            sCaption = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, sCaption)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, attaching DoHelp to MouseHover on every control, both
    ''' containers and their children.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim contObj As Windows.Forms.Control
        For Each contObj In ParentCont.Controls
            If contObj.Controls.Count > 0 Then
                ItterateControls(contObj)
            End If
            Try
                AddHandler contObj.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' A second Load handler that hooks help hovering once. Calling ItterateControls again would
    ''' attach a duplicate handler to each control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
