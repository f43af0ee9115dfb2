' Loads and edits the staff member focused in gvStaff: their text fields, four option check boxes,
' stored photo and the sales outlets linked to them. GetStaffDetails fills the editors and then
' calls GetUserSalesOutlets and GetItemImage. The option list writes each change straight back to
' s3STAFF. The shared flag bLoadDetails keeps that write-back from firing while details are being
' loaded. The shared flag bCont carries the ItemChecking confirmation into the ItemCheck handler
' that follows it. Outlets hang off the staff row's RETAILOUTLET value, which is the
' sSTAFFOUTLETID key shared by all of that staff member's s3STAFFOUTLETS rows.
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports System.Runtime.InteropServices
Imports ADODB

Partial Public Class frmStaffAndUser
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Setting this flag first makes clboxOpts_ItemCheck and clboxOpts_ItemChecking skip their
    ''' database work while the check states below are set from the record. The flag is cleared only
    ''' at the end, after the outlet and image reloads.
    ''' </summary>
    Private Sub GetStaffDetails()
        bLoadDetails = True

        Dim SQL As String
        Dim myRs As New ADODB.Recordset
        ' The department name is aliased as DEPT because s3STAFF.DEPARTMENT holds only the joined
        ' table's SYSID. Without the alias, "SELECT *" would return two DEPARTMENT columns.
        SQL = "SELECT *,s3STAFFDEPARTMENTS.DEPARTMENT AS DEPT FROM s3STAFF LEFT OUTER JOIN " & _
        "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID " & _
        "WHERE s3STAFF.SYSID = " & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString
        myRs.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        ' When no row matches, the editors and check boxes keep the values of the previously shown
        ' staff member.
        If myRs.RecordCount > 0 Then
            txtForename.Text = s3GBCode.FixNull(myRs.Fields("FORENAME").Value.ToString)
            txtSurname.Text = s3GBCode.FixNull(myRs.Fields("SURNAME").Value.ToString)
            txtRole.Text = s3GBCode.FixNull(myRs.Fields("ROLE").Value.ToString)
            cboxDivision.Text = s3GBCode.FixNull(myRs.Fields("DIVISION").Value.ToString)
            cboxDept.Text = s3GBCode.FixNull(myRs.Fields("DEPT").Value.ToString)
            txtEmail.Text = s3GBCode.FixNull(myRs.Fields("EMAIL").Value.ToString)

            ' The item indexes 0 to 3 must match the Select Case in clboxOpts_ItemCheck, which
            ' maps them to the same four columns: ENABLED, SALESMANAGER, CUSTSERV and CANSELL.
            Dim mychkState As System.Windows.Forms.CheckState
            If s3GBCode.FixNullBool(myRs.Fields("ENABLED").Value) Then
                mychkState = CheckState.Checked
            Else
                mychkState = CheckState.Unchecked
            End If
            clboxOpts.Items(0).CheckState = mychkState

            If s3GBCode.FixNullBool(myRs.Fields("SALESMANAGER").Value) Then
                mychkState = CheckState.Checked
            Else
                mychkState = CheckState.Unchecked
            End If
            clboxOpts.Items(1).CheckState = mychkState

            If s3GBCode.FixNullBool(myRs.Fields("CUSTSERV").Value) Then
                mychkState = CheckState.Checked
            Else
                mychkState = CheckState.Unchecked
            End If
            clboxOpts.Items(2).CheckState = mychkState

            If s3GBCode.FixNullBool(myRs.Fields("CANSELL").Value) Then
                mychkState = CheckState.Checked
            Else
                mychkState = CheckState.Unchecked
            End If
            clboxOpts.Items(3).CheckState = mychkState

            ' RETAILOUTLET is the link key whose matching s3STAFFOUTLETS rows make up this
            ' person's outlet list. A value of 0, which is set when selling is switched off,
            ' selects no rows.
            GetUserSalesOutlets(s3GBCode.FixNullInt(myRs.Fields("RETAILOUTLET").Value.ToString))

            GetItemImage(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString)
        End If
        myRs.Close()
        bLoadDetails = False
    End Sub
    ''' <summary>
    ''' Shows the staff photo for a staff SYSID, or clears the picture when there is no image row or
    ''' the IMAGE value is DBNull. Any failure while decoding is reported in a message box instead
    ''' of being raised.
    ''' </summary>
    Private Sub GetItemImage(ByVal myID As String)
        Dim M As ADODB.Stream
        M = New ADODB.Stream
        Dim fStream As FileStream
        Dim img As Image
        Dim myRS As New ADODB.Recordset
        Dim SQL As String
        SQL = ""
        SQL = "SELECT * FROM s3STAFFIMAGES WHERE STAFFID=" & myID
        myRS.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            Try
                If myRS.Fields("IMAGE").Value Is System.DBNull.Value Then
                    pbStaffImage.Image = Nothing
                Else
                    ' The binary blob is written through an ADODB stream to a temp file under
                    ' cnstFILEPATH. It is then read back with a FileStream, because
                    ' Image.FromStream needs a .NET stream.
                    With M
                        .Type = StreamTypeEnum.adTypeBinary
                        .Open()
                        .Write(myRS.Fields("IMAGE"))
                        .SaveToFile(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                        .Close()
                    End With
                    M = Nothing
                    fStream = New FileStream(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", FileMode.Open, FileAccess.Read)
                    Try
                        ' GDI+ needs its source stream open for as long as an image made from it
                        ' is alive. Copying into a new Bitmap lets the file stream be closed in
                        ' Finally and the temp file be overwritten next time.
                        Using myTmpImage As Image = Image.FromStream(fStream)
                            img = New Bitmap(myTmpImage)
                        End Using
                        pbStaffImage.Image = img
                    Finally
                        fStream.Close()
                    End Try
                End If
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Retrieving the Image.", "Error", False, False)
            End Try
        Else
            pbStaffImage.Image = Nothing
        End If
        myRS.Close()
    End Sub
    ''' <summary>
    ''' Rebinds gcOutlets to every s3STAFFOUTLETS row sharing the given link key, joined to the
    ''' outlet name. The focused row is captured beforehand and restored afterwards, so a refresh
    ''' after an edit keeps roughly the same row selected.
    ''' </summary>
    Private Sub GetUserSalesOutlets(ByVal myID As String)
        Dim SQL As String = ""
        Dim myRow As Integer = gvOutlets.FocusedRowHandle

        SQL = "SELECT s3STAFFOUTLETS.SYSID AS ID, s3STAFFOUTLETS.sSTAFFOUTLETID AS STAFFOUTID, s3STAFFOUTLETS.sOUTLETID AS OUTLETID, "
        SQL = SQL & "s3SALESOUTLETS.NAME AS Outlet, "
        ' The flags are stored as the text 'True' or 'False', matching the Boolean.ToString values
        ' written by btnAddOutlet_Click and the UpdateData calls. Any other stored text shows as
        ' NO or blank.
        SQL = SQL & "CASE WHEN s3STAFFOUTLETS.sCODEREQ = 'True' THEN 'YES' ELSE 'NO' END AS CodeReq, "
        SQL = SQL & "CASE WHEN s3STAFFOUTLETS.sDEFAULT = 'True' THEN 'X' ELSE '' END AS Def "
        SQL = SQL & "FROM s3STAFFOUTLETS LEFT OUTER JOIN "
        SQL = SQL & "s3SALESOUTLETS ON s3STAFFOUTLETS.sOUTLETID = s3SALESOUTLETS.SYSID "
        SQL = SQL & "WHERE s3STAFFOUTLETS.sSTAFFOUTLETID =" & myID

        Dim adp As New System.Data.OleDb.OleDbDataAdapter(SQL, myDad.myOleConnection)
        Dim dt As New DataTable("Outlets")
        adp.Fill(dt)
        gcOutlets.DataSource = dt
        ' ID, STAFFOUTID and OUTLETID are hidden but still read by the remove, set-default and add
        ' handlers.
        gvOutlets.Columns("ID").Visible = False
        gvOutlets.Columns("STAFFOUTID").Visible = False
        gvOutlets.Columns("OUTLETID").Visible = False

        gvOutlets.Columns("Outlet").Width = 120

        gvOutlets.Columns("CodeReq").Width = 70
        gvOutlets.Columns("CodeReq").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

        gvOutlets.Columns("Def").Width = 40
        gvOutlets.Columns("Def").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center


        ' Restoring the old handle is best-effort, since the new data may have fewer rows than
        ' before.
        Try
            gvOutlets.FocusedRowHandle = myRow
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours the UserName cell green when the user is enabled, and orange-red when a user name
    ''' exists but is disabled; blank user names are left uncoloured. Forename and Surname are green
    ''' or orange-red according to "Show In Lists".
    ''' </summary>
    Private Sub gvStaff_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvStaff.RowCellStyle
        If e.Column.FieldName = "UserName" Then
            If gvStaff.GetRowCellValue(e.RowHandle, "User Enabled") = True Then
                e.Appearance.BackColor = Color.LightGreen
            Else
                If gvStaff.GetRowCellValue(e.RowHandle, "UserName") <> "" Then
                    e.Appearance.BackColor = Color.OrangeRed
                End If
            End If
        End If
        If e.Column.FieldName = "Forename" Or e.Column.FieldName = "Surname" Then
            If gvStaff.GetRowCellValue(e.RowHandle, "Show In Lists") = True Then
                e.Appearance.BackColor = Color.LightGreen
            Else
                e.Appearance.BackColor = Color.OrangeRed
            End If
        End If


        ' The text colour is picked from the brightness of the back colour. LightGreen
        ' (144,238,144) gives (238+144)/2/255 ≈ 0.75, so its text is black. OrangeRed (255,69,0)
        ' gives exactly 0.5, which is not above 0.5, so its text is white.
        Try
            Dim c As System.Drawing.Color = e.Appearance.BackColor
            Dim best As Color = Color.FromArgb(c.ToArgb())

            If best.GetBrightness() > 0.5 Then
                e.Appearance.ForeColor = Color.Black
            Else
                e.Appearance.ForeColor = Color.White
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each option acts once: 0 ticks every row, 1 unticks every row, 2 flips each row, and 3
    ''' reloads the user list. Resetting the index to -1 lets the same option be chosen again and
    ''' fire the event again.
    ''' </summary>
    Private Sub rgOpts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgOpts.SelectedIndexChanged
        If rgOpts.SelectedIndex >= 0 Then
            Select Case rgOpts.SelectedIndex
                Case 0
                    Tick(gvStaff, True, False)
                Case 1
                    Tick(gvStaff, False, False)
                Case 2
                    Tick(gvStaff, False, True)
                Case 3
                    Call PopUsersLIST(0)

            End Select
            rgOpts.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' When bInvert is set, bTickVal is recomputed per row as the negation of that row's current
    ''' Tick value, so the passed value is ignored. Otherwise every visible row gets the same value.
    ''' </summary>
    Private Sub Tick(ByVal myGV As DevExpress.XtraGrid.Views.Grid.GridView, ByVal bTickVal As Boolean, ByVal bInvert As Boolean)
        Dim i As Integer = 0
        For i = 0 To myGV.RowCount - 1 Step 1
            If bInvert = True Then
                bTickVal = Not myGV.GetRowCellValue(i, "Tick")
            End If
            myGV.SetRowCellValue(i, "Tick", bTickVal)
        Next
    End Sub

    ''' <summary>
    ''' Runs after clboxOpts_ItemChecking has set bCont. When not loading, it saves the new state of
    ''' the matching s3STAFF column as the text 'True' or 'False' and reloads the user list.
    ''' </summary>
    Private Sub clboxOpts_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clboxOpts.ItemCheck
        Dim mychkState As Boolean = False

        If e.State = CheckState.Checked Then mychkState = True
        If e.State = CheckState.Unchecked Then mychkState = False
        If bLoadDetails = False Then
            Dim myField As String = ""
            Select Case e.Index
                Case 0 'Enabled
                    myField = "ENABLED"
                Case 1 'Sales Manager
                    myField = "SALESMANAGER"
                Case 2 'Customer Service
                    myField = "CUSTSERV"
                Case 3 'Can Sell
                    myField = "CANSELL"
            End Select
            Try
                If bCont = True Then
                    ' UpdateData receives the value already wrapped in quotes, which is why the
                    ' Boolean text is concatenated with apostrophes here.
                    s3GBCode.UpdateData("s3STAFF", myField, "'" & mychkState.ToString & "'", "SYSID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString, myDad)
                    Call PopUsersLIST(0)
                End If
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Saving the Staff Details.", "Error", False, False)
            End Try
            Try
                If bCont = True Then
                    ' Changing CANSELL also manages the outlet link key. Unticking it zeroes
                    ' RETAILOUTLET and deletes the linked outlet rows. Ticking it allocates a
                    ' fresh seed as a new, empty key and shows its (empty) outlet list.
                    If myField = "CANSELL" Then
                        If mychkState = False Then
                            s3GBCode.UpdateData("s3STAFF", "RETAILOUTLET", "0", "SYSID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString, myDad)
                            ' The delete reads RETAILOUTLET from the grid, which still holds the
                            ' old key because only the database was zeroed above. The grid is
                            ' cleared afterwards, so this order decides which rows are removed.
                            s3GBCode.DeleteData("s3STAFFOUTLETS", "sSTAFFOUTLETID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET").ToString, myDad)

                            gvStaff.SetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET", "0")

                        Else
                            Dim newID As Long = s3GBCode.GetNewSeed(myDad)
                            s3GBCode.UpdateData("s3STAFF", "RETAILOUTLET", newID.ToString, "SYSID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString, myDad)
                            gvStaff.SetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET", newID)
                            Call GetUserSalesOutlets(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET"))

                        End If
                    End If
                End If

            Catch ex As Exception

            End Try


        End If

        ' The outlets panel is shown only while Can Sell is ticked. This also runs during loading,
        ' as long as bCont holds True from an earlier confirmation.
        If bCont = True Then
            If e.Index = 3 Then
                pOutlets.Visible = mychkState
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires before a check state changes. Unticking Can Sell asks for confirmation; choosing No
    ''' (result 2) cancels the change and sets bCont False, so the ItemCheck handler writes nothing.
    ''' Every other change sets bCont True.
    ''' </summary>
    Private Sub clboxOpts_ItemChecking(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckingEventArgs) Handles clboxOpts.ItemChecking
        If bLoadDetails = False Then
            If e.Index = 3 Then

                If e.NewValue = CheckState.Unchecked Then
                    If s3GBCode.cMsgBox("Yes", "No", "This will also remove all the sales outlets assigned. Are you sure?", "Please Confirm", False, False) = 2 Then
                        bCont = False
                        e.Cancel = True
                    Else
                        bCont = True
                    End If
                Else
                    bCont = True
                End If
            Else
                bCont = True
            End If

        End If
    End Sub

    Private Sub clboxOpts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clboxOpts.SelectedIndexChanged

    End Sub

    Private Sub pbStaffImage_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbStaffImage.DoubleClick

    End Sub

    Private Sub pbStaffImage_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbStaffImage.EditValueChanged
    End Sub

    ''' <summary>
    ''' Stores a chosen picture file as the focused staff member's image. An s3STAFFIMAGES row is
    ''' created with a new seed ID if none exists yet, and that row's IMAGE field is then filled.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        'Add Item Image

        Dim myOFD As New OpenFileDialog

        myOFD.Filter = "Picture Files (*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif)|*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif"
        myOFD.Title = "Select the Image to Add"
        myOFD.InitialDirectory = "c:\"

        ' The image is added only if the confirmation returns 1, which is Yes.
        If myOFD.ShowDialog <> DialogResult.Cancel Or myOFD.FileName <> "" Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Add the Image to the Staff Member?", "Confirm Adding Image", False, False) = 1 Then
                Try
                    Dim myComm As New System.Data.OleDb.OleDbCommand
                    Dim SQL As String = ""
                    Dim SQL2 As String = ""
                    Dim myRS2 As New ADODB.Recordset
                    Dim newID As Long = s3GBCode.GetNewSeed(myDad)
                    Dim intID As Long = newID.ToString
                    SQL2 = "SELECT * FROM s3STAFFIMAGES WHERE STAFFID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString
                    myRS2.Open(SQL2, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If myRS2.RecordCount < 1 Then
                        SQL = "INSERT INTO s3STAFFIMAGES (SYSID,STAFFID) VALUES (" & intID.ToString & "," & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString & ")"
                        myComm.CommandText = SQL
                        myComm.Connection = myDad.myOleConnection
                        myComm.ExecuteScalar()
                    End If
                    myRS2.Close()

                    Dim M As ADODB.Stream

                    Dim myRS As New ADODB.Recordset
                    SQL2 = "SELECT * FROM s3STAFFIMAGES WHERE STAFFID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString
                    ' The recordset is reopened with optimistic locking so that its IMAGE field
                    ' can be assigned and saved with Update. The first read above was used only to
                    ' check whether a row exists.
                    myRS.Open(SQL2, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                    M = New ADODB.Stream

                    With M
                        .Type = StreamTypeEnum.adTypeBinary
                        .Open()
                        ' The file is loaded as raw bytes, so the stored blob keeps the original
                        ' file format, which GetItemImage decodes later.
                        .LoadFromFile(myOFD.FileName)

                        myRS.Fields("IMAGE").Value = .Read()
                        myRS.Update()
                        myRS.Close()
                    End With
                    M = Nothing
                    ' Reloading from the database shows what was actually stored instead of the
                    ' file just picked.
                    Call GetItemImage(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString)
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the Image File.", "Error", False, False)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes every image row for the staff member. GetItemImage then finds none and clears the
    ''' picture box.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        'remove Item Image
        If pbStaffImage.Image Is Nothing Then Exit Sub
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove the Image?", "Confirm Image Removal", False, False) = 1 Then
            Try
                Dim myComm As New System.Data.OleDb.OleDbCommand
                Dim SQL As String = ""

                SQL = "DELETE FROM s3STAFFIMAGES WHERE STAFFID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString

                myComm.CommandText = SQL
                myComm.Connection = myDad.myOleConnection
                myComm.ExecuteScalar()
                Call GetItemImage(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "STAFFID").ToString)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Removing the Image.", "Error", False, False)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Shows the current picture in a fixed-size modal dialog. Squeeze mode shrinks an image that
    ''' is larger than the window, keeping its proportions, and shows smaller images at their own
    ''' size.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        If pbStaffImage.Image Is Nothing Then Exit Sub
        Try
            Dim myFor As New DevExpress.XtraEditors.XtraForm
            Dim myPic As New DevExpress.XtraEditors.PictureEdit

            myFor.Text = "Image of " & txtForename.Text & " " & txtSurname.Text
            myFor.FormBorderStyle = FormBorderStyle.FixedDialog
            myFor.ShowInTaskbar = False
            myFor.StartPosition = FormStartPosition.CenterScreen
            myFor.MaximizeBox = False
            myFor.MinimizeBox = False

            myPic.Dock = DockStyle.Fill
            myPic.Properties.SizeMode = PictureSizeMode.Squeeze
            myPic.Image = pbStaffImage.Image

            myFor.Controls.Add(myPic)
            myFor.ShowDialog()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Could not view larger image.", "Error", False, False)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Removes the focused outlet link. If that outlet was the default (Def = "X"), the outlet now
    ''' first in the grid becomes the default, so one default remains whenever outlets are left.
    ''' </summary>
    Private Sub BarButtonItem4_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the Outlet?", "Please Confirm", False, False) = 1 Then
            Dim wasDef As Boolean = False
            If gvOutlets.GetRowCellValue(gvOutlets.FocusedRowHandle, "Def") = "X" Then wasDef = True
            s3GBCode.DeleteData("s3STAFFOUTLETS", "SYSID=" & gvOutlets.GetRowCellValue(gvOutlets.FocusedRowHandle, "ID").ToString, myDad)
            ' The grid row is deleted before the promotion so that row 0 refers to an outlet that
            ' still exists. The reload afterwards brings the grid back in line with the database.
            gvOutlets.DeleteRow(gvOutlets.FocusedRowHandle)
            If wasDef = True Then
                If gvOutlets.RowCount > 0 Then
                    s3GBCode.UpdateData("s3STAFFOUTLETS", "sDEFAULT", "'True'", "SYSID=" & gvOutlets.GetRowCellValue(0, "ID").ToString, myDad)
                End If
            End If
            Call GetUserSalesOutlets(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET"))
        End If
    End Sub

    ''' <summary>
    ''' Makes the focused outlet the only default. First every row under the staff member's link key
    ''' is reset to 'False', then the focused row alone is set to 'True'; doing these in the other
    ''' order would clear the new default.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick

        s3GBCode.UpdateData("s3STAFFOUTLETS", "sDEFAULT", "'False'", "sSTAFFOUTLETID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET").ToString, myDad)
        s3GBCode.UpdateData("s3STAFFOUTLETS", "sDEFAULT", "'True'", "SYSID=" & gvOutlets.GetRowCellValue(gvOutlets.FocusedRowHandle, "ID").ToString, myDad)
        Call GetUserSalesOutlets(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET"))
    End Sub

    Private Sub gcOutlets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gcOutlets.Click

    End Sub

    ''' <summary>
    ''' The outlet context menu opens only on a right-click while a row is focused, so its remove
    ''' and set-default actions always have a target row. It appears at the screen cursor position.
    ''' </summary>
    Private Sub gcOutlets_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcOutlets.MouseClick
        If gvOutlets.FocusedRowHandle >= 0 Then
            If e.Button = MouseButtons.Right Then
                Dim myPoint As Point
                myPoint = New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu2.ShowPopup(BarManager1, myPoint)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Links the outlet named in cboxOutlet to the focused staff member. Free text that is not one
    ''' of the combo items is rejected with a message.
    ''' </summary>
    Private Sub btnAddOutlet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddOutlet.Click

        If cboxOutlet.Properties.Items.Contains(cboxOutlet.Text) Then
            Dim outID As Long = 0
            ' Apostrophes in the outlet name are doubled for the SQL literal. For example, a name
            ' with one apostrophe is sent with two apostrophes in its place. A result of 0 means
            ' no outlet matched, and nothing is added.
            outID = s3GBCode.GetID("SYSID", "s3SALESOUTLETS", "NAME='" & Replace(cboxOutlet.Text, "'", "''") & "'", myDad)
            If Not outID = 0 Then
                Dim ID As Long = 0
                ' A non-zero ID means this outlet is already linked under the staff member's key,
                ' so adding it again would create a duplicate.
                ID = s3GBCode.GetID("SYSID", "s3STAFFOUTLETS", "sOUTLETID=" & outID.ToString & " AND sSTAFFOUTLETID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET").ToString, myDad)
                If ID = 0 Then

                    Dim myVals As String = ""
                    Dim bDef As Boolean = False

                    ' The first outlet added to an empty list becomes the default. Later outlets
                    ' are added as non-default, and all new links start with a code not required
                    ' ('False').
                    If gvOutlets.RowCount = 0 Then bDef = True

                    Dim newID As Long = s3GBCode.GetNewSeed(myDad)
                    myVals = newID.ToString & "," & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET").ToString & ","
                    myVals = myVals & outID.ToString & ",'False','" & bDef.ToString & "'"
                    s3GBCode.InsertData("s3STAFFOUTLETS", "SYSID,sSTAFFOUTLETID,sOUTLETID,sCODEREQ,sDEFAULT", myVals, myDad)

                    Call GetUserSalesOutlets(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "RETAILOUTLET"))

                End If
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "Sales Outlet is not one from the list. Please try again.", "Information", False, False)
        End If
    End Sub
End Class
