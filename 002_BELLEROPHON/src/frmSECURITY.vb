''' <summary>
''' A Windows Forms screen that keeps a three-level catalogue of modules, screens and buttons in the
''' s3SECURITY tables, and grants or revokes each user's access to those buttons. The owner sets
''' myDad and myMum and then calls FormStart, which raises myMum.bSecurity and loads the modules.
''' Picking a module reloads the screens and buttons, and picking a screen reloads the buttons, each
''' query keyed on the SYSID in the first column of the selected row. Reads use ADODB recordsets on
''' myDad.myConnection, writes use OleDb commands on myDad.myOleConnection, and every new row's
''' SYSID comes from s3GBCode.GetNewSeed. A user found by name puts their SYSID in tbSYSUSER, which
''' drives the rights list and the grant, remove and copy actions.
''' </summary>
Public Class frmSECURITY

    ''' <summary>
    ''' Supplies both connections, the seed source and the current UserId; every query dereferences
    ''' it, so it must be assigned before FormStart or any click.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Owner of the bSecurity flag, which is set by FormStart and cleared when this form is
    ''' disposed.
    ''' </summary>
    Public myMum As mySystemMenu

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs) 'used to paint a gradient background
        MyBase.OnPaintBackground(e)
        ' From here, any error, such as a brush built over a zero-size client rectangle when the
        ' form is minimised, is skipped so painting does not raise.
        On Error Resume Next

        ' Gradient runs from white to the colour made from s3GBCode's stdCRed, stdCGreen and
        ' stdCBlue components.
        Dim GB As New System.Drawing.Drawing2D.LinearGradientBrush( _
        Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), _
        Drawing2D.LinearGradientMode.BackwardDiagonal)

        e.Graphics.FillRectangle(GB, Me.ClientRectangle)

        ' A new brush is built on every paint, so it is released here each time.
        GB.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The empty Catch absorbs the error raised when myMum was never assigned, so disposing a form
    ''' that was never started does not throw.
    ''' </summary>
    Private Sub frmSECURITY_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bSecurity = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name this handles Load, so the skin is applied before the form is first shown.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call s3GBCode.Skin(Me) 'MAKE UP FORM
    End Sub
    ''' <summary>
    ''' Nothing is selected in lvModules yet, so GetScreens and GetButtons clear their lists and
    ''' then stop inside their Try blocks, leaving both lists empty until the user picks a module.
    ''' </summary>
    Public Sub FormStart()
        myMum.bSecurity = True
        Call GetModules()
        Call GetScreens()
        Call GetButtons()
    End Sub
    ''' <summary>
    ''' Rebuilds lvModules from every row of s3SECURITYMODULES, with the SYSID in column 0 and the
    ''' module name in column 1; the other methods read that SYSID back through SubItems(0).
    ''' </summary>
    Private Sub GetModules()
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Dim SQL As String = "SELECT * FROM s3SECURITYMODULES"
        ' Open runs before the Try, so a failure here reaches the caller rather than the empty
        ' Catch below.
        rs.Open(SQL)
        lvModules.Items.Clear()
        Try
            ' An empty table leaves lvModules empty, whether EOF stops the loop or MoveFirst
            ' raises into the Catch, and Finally closes the recordset on both paths.
            rs.MoveFirst()
            While rs.EOF <> True
                ' A Null field arrives as DBNull, whose ToString gives an empty string, so a
                ' missing value shows as a blank cell rather than failing.
                Dim x As New ListViewItem((rs.Fields("SYSID").Value.ToString))
                x.SubItems.Add(rs.Fields("mMODULENAME").Value.ToString)
                lvModules.Items.Add(x)
                rs.MoveNext()
            End While
        Catch ex As Exception ' most likely rs not set up correctly
        Finally
            rs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the screens of the selected module into three columns: SYSID, screen name and form
    ''' name. btUpdateForm later matches the form name in SubItems(2) against open forms.
    ''' </summary>
    Private Sub GetScreens()
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Try
            lvScreens.Items.Clear()
            ' With no module selected, SelectedItems(0) throws after the clear, so the Catch
            ' leaves lvScreens empty.
            Dim SQL As String = "SELECT * FROM s3SECURITYFORMS where mMODULEID =" & lvModules.SelectedItems(0).SubItems(0).Text
            rs.Open(SQL)
            rs.MoveFirst()
            While rs.EOF <> True
                Dim x As New ListViewItem((rs.Fields("SYSID").Value.ToString))
                x.SubItems.Add(rs.Fields("sSCREENNAME").Value.ToString)
                x.SubItems.Add(rs.Fields("sFORMNAME").Value.ToString)
                lvScreens.Items.Add(x)
                rs.MoveNext()
            End While
            rs.Close()
        Catch ex As Exception ' most likely rs not set up correctly
        End Try
    End Sub

    ''' <summary>
    ''' Buttons are filtered by both the selected screen and the selected module, so either
    ''' selection missing ends in the Catch with an empty list. SubItems(2) holds the button SYSID
    ''' used by removal, granting and copying.
    ''' </summary>
    Private Sub GetButtons()
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Try
            lvButtons.Items.Clear()
            Dim SQL As String = "SELECT * FROM s3SECURITYBUTTONS where fFORMID =" & lvScreens.SelectedItems(0).SubItems(0).Text & " AND fMODULEID =" & lvModules.SelectedItems(0).SubItems(0).Text
            rs.Open(SQL)
            rs.MoveFirst()
            While rs.EOF <> True
                Dim x As New ListViewItem((rs.Fields("bBUTTONNAME").Value.ToString))
                x.SubItems.Add(rs.Fields("bBUTTONSYSNAME").Value.ToString)
                x.SubItems.Add(rs.Fields("SYSID").Value.ToString)
                ' Every reload starts all rows unchecked, so checks made for removal or granting
                ' do not survive a reload.
                x.Checked = False
                lvButtons.Items.Add(x)
                rs.MoveNext()
            End While
            rs.Close()
        Catch ex As Exception
        End Try
    End Sub

    'add new Module Identity
    Private Sub btAddModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddModule.Click
        ' Only the name is validated. The new SYSID is joined into the SQL text and the name goes
        ' in as the single positional parameter.
        If tbModule.Text <> "" Then
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection
            Dim cmdtext As String = "INSERT INTO s3SECURITYMODULES (SYSID,mMODULENAME) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",?)"
            cmd.CommandText = cmdtext
            cmd.Parameters.AddWithValue("?", tbModule.Text)
            Try
                ' The list is reloaded and the box cleared only on success, so a failed insert
                ' keeps the typed name for another try.
                cmd.ExecuteScalar()
                Call GetModules()
                tbModule.Text = ""
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "The module could not be added", "Error", True, True)
            End Try
        Else
            s3GBCode.cMsgBoxOK("OK", "Boxes cannot be empty", "Error", True, True)
        End If
    End Sub
    'add new screen Identity
    Private Sub btAddScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddScreen.Click
        ' VB's And evaluates both tests. A module check follows, because the new screen row takes
        ' its mMODULEID from the selected module's SYSID.
        If tbScreen.Text <> "" And tbFormName.Text <> "" Then
            If lvModules.SelectedItems.Count = 0 Then
                s3GBCode.cMsgBoxOK("OK", "Make sure you select a module", "Error", True, True)
                Exit Sub
            End If
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection
            Dim cmdtext As String = "INSERT INTO s3SECURITYFORMS(SYSID,mMODULEID,sSCREENNAME,sFORMNAME) VALUES (" & _
            s3GBCode.GetNewSeed(myDad).ToString & "," & lvModules.SelectedItems(0).SubItems(0).Text & _
            ",?,?)"
            cmd.CommandText = cmdtext
            ' OleDb ignores the parameter name and fills each ? in the order the parameters are
            ' added, so the screen name must come before the form name.
            cmd.Parameters.AddWithValue("?", tbScreen.Text)
            cmd.Parameters.AddWithValue("?", tbFormName.Text)
            Try
                cmd.ExecuteScalar()
                ' The module selection is unchanged, so the reload shows the new screen under the
                ' same module.
                Call GetScreens()
                tbScreen.Text = ""
                tbFormName.Text = ""
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "Make sure you select a module", "Error", True, True)
            End Try
        Else
            s3GBCode.cMsgBoxOK("OK", "Boxes cannot be empty", "Error", True, True)
        End If
    End Sub
    'add new button
    Private Sub btAddNewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddNewButton.Click
        If tbCaption.Text <> "" And tbButtonName.Text <> "" Then
            ' A button row needs both parent SYSIDs, taken from column 0 of the selected module
            ' and screen.
            If lvModules.SelectedItems.Count = 0 Or lvScreens.SelectedItems.Count = 0 Then
                s3GBCode.cMsgBoxOK("OK", "Make sure you select a module and a screen", "Error", True, True)
                Exit Sub
            End If
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection
            Dim cmdtext As String = "INSERT INTO s3SECURITYBUTTONS(SYSID,fMODULEID,fFormID,bBUTTONNAME,bBUTTONSYSNAME) VALUES (" & _
            s3GBCode.GetNewSeed(myDad).ToString & "," & lvModules.SelectedItems(0).SubItems(0).Text & "," & lvScreens.SelectedItems(0).SubItems(0).Text & _
            ",?,?)"
            cmd.CommandText = cmdtext
            ' The caption fills the first ? (bBUTTONNAME) and the control name fills the second
            ' (bBUTTONSYSNAME), matching the column list above.
            cmd.Parameters.AddWithValue("?", tbCaption.Text)
            cmd.Parameters.AddWithValue("?", tbButtonName.Text)
            Try
                cmd.ExecuteScalar()
                Call GetButtons()
                tbCaption.Text = ""
                tbButtonName.Text = ""
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "Make sure you select a module and a screen", "Error", True, True)
            End Try
        Else
            s3GBCode.cMsgBoxOK("OK", "Boxes cannot be empty", "Error", True, True)
        End If
    End Sub

    Private Sub lvModules_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvModules.SelectedIndexChanged
        Call GetScreens()
        Call GetButtons()
    End Sub

    Private Sub lvScreens_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvScreens.SelectedIndexChanged
        Call GetButtons()
    End Sub
    ''' <summary>
    ''' Joins access rows to buttons, then buttons to their forms and modules. Each row shows the
    ''' module, the screen, the caption and the access row's own SYSID in SubItems(3), which
    ''' bRemoveRights deletes by. An access row whose button no longer exists drops out of the inner
    ''' joins and is not listed. An empty userID makes invalid SQL, which the Catch turns into an
    ''' empty list.
    ''' </summary>
    Private Sub GetUserAccess(ByVal userID As String)
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Try
            lvUserRIGHTS.Items.Clear()
            Dim SQL As String = "SELECT s3SECURITYACCESS.SYSID, s3SECURITYBUTTONS.bBUTTONNAME, s3SECURITYFORMS.sSCREENNAME, s3SECURITYMODULES.mMODULENAME " & _
            "FROM s3SECURITYACCESS INNER JOIN s3SECURITYBUTTONS ON s3SECURITYACCESS.oOPTIONID = s3SECURITYBUTTONS.SYSID INNER JOIN " & _
            "s3SECURITYFORMS ON s3SECURITYBUTTONS.fFORMID = s3SECURITYFORMS.SYSID INNER JOIN s3SECURITYMODULES ON " & _
            "s3SECURITYBUTTONS.fMODULEID = s3SECURITYMODULES.SYSID WHERE USERID=" & userID
            rs.Open(SQL)
            rs.MoveFirst()
            While rs.EOF <> True
                Dim x As New ListViewItem((rs.Fields("mMODULENAME").Value.ToString))
                x.SubItems.Add(rs.Fields("sSCREENNAME").Value.ToString)
                x.SubItems.Add(rs.Fields("bBUTTONNAME").Value.ToString)
                x.SubItems.Add(rs.Fields("SYSID").Value.ToString)
                x.Checked = False
                lvUserRIGHTS.Items.Add(x)
                rs.MoveNext()
            End While
            rs.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' For every access row of copyUserID, a new row is inserted for userID with the same oOPTIONID
    ''' and a fresh seed. Rights the target already holds are inserted again as further rows.
    ''' </summary>
    Private Sub CopyUserAccess(ByVal userID As String, ByVal copyUserID As String)
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        Try
            lvUserRIGHTS.Items.Clear()
            Dim SQL As String = "SELECT * FROM s3SECURITYACCESS WHERE USERID=" & copyUserID
            rs.Open(SQL)
            rs.MoveFirst()
            While rs.EOF <> True
                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = myDad.myOleConnection
                Dim cmdtext As String = "INSERT INTO s3SECURITYACCESS(SYSID,USERID,oOPTIONID) VALUES (" & _
                s3GBCode.GetNewSeed(myDad).ToString & "," & userID & _
                "," & rs.Fields("oOPTIONID").Value.ToString & ")"
                cmd.CommandText = cmdtext
                Try
                    ' A failed insert shows its message and the loop moves on. After each insert
                    ' the rights list is rebuilt for tbSYSUSER through GetUserAccess's own
                    ' recordset, which leaves the outer rs untouched.
                    cmd.ExecuteScalar()
                    Call GetUserAccess(tbSYSUSER.Text)
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Make sure you select a button and have a valid user", "Error", True, True)
                End Try

                rs.MoveNext()
            End While
            rs.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the typed name with a parameterised query and places the first matching SYSID in
    ''' tbSYSUSER.
    ''' </summary>
    Private Sub btFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFind.Click
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        Dim cmdtext As String = "SELECT TOP 1 SYSID from s3USER where USERNAME =?"
        cmd.CommandText = cmdtext
        cmd.Parameters.AddWithValue("?", tbUserName.Text)
        Try
            ' ExecuteScalar returns Nothing when no row matches, and assigning Nothing to Text
            ' leaves it empty, which is how the check below detects an unknown user.
            tbSYSUSER.Text = cmd.ExecuteScalar
            If tbSYSUSER.Text = "" Then
                s3GBCode.cMsgBoxOK("OK", "User does not exist", "Error", True, True)
                tbSYSUSER.Text = ""
            Else
                ' The name is upper-cased only for display, after the lookup; the rights list is
                ' reloaded only for a user who was found.
                tbUserName.Text = tbUserName.Text.ToUpper
                Call GetUserAccess(tbSYSUSER.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub
    'remove the selected Module
    Private Sub btRemoveModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveModule.Click
        ' Only the s3SECURITYMODULES row is deleted here. Screen, button and access rows that
        ' refer to it are not touched by this code.
        If lvModules.SelectedItems.Count = 0 Then
            s3GBCode.cMsgBoxOK("OK", "Make sure you select a module to remove", "Error", True, True)
            Exit Sub
        End If
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        Dim cmdtext As String = "DELETE FROM s3SECURITYMODULES WHERE SYSID=" & _
        lvModules.SelectedItems(0).SubItems(0).Text
        cmd.CommandText = cmdtext
        Try
            cmd.ExecuteScalar()
            ' After the module reload nothing is selected, so the two following calls empty the
            ' screen and button lists.
            Call GetModules()
            Call GetScreens()
            Call GetButtons()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Make sure you select a module to remove", "Error", True, True)
        End Try
    End Sub
    'remove the selected Screen
    Private Sub btRemoveScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveScreen.Click
        ' As with modules, only the s3SECURITYFORMS row is deleted, and its buttons are left as
        ' they are.
        If lvScreens.SelectedItems.Count = 0 Then
            s3GBCode.cMsgBoxOK("OK", "Make sure you select a Screen to remove", "Error", True, True)
            Exit Sub
        End If
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        Dim cmdtext As String = "DELETE FROM s3SECURITYFORMS WHERE SYSID=" & _
        lvScreens.SelectedItems(0).SubItems(0).Text
        cmd.CommandText = cmdtext
        Try
            cmd.ExecuteScalar()
            Call GetScreens()
            Call GetButtons()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Make sure you select a Screen to remove", "Error", True, True)
        End Try
    End Sub
    'remove the selected button
    Private Sub btRemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveButton.Click
        ' One command is reused, with its CommandText replaced for each checked row. The SYSID to
        ' delete comes from SubItems(2), as laid out by GetButtons.
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        Try
            For Each lvi As ListViewItem In lvButtons.CheckedItems
                Dim cmdtext As String = "DELETE FROM s3SECURITYBUTTONS WHERE SYSID=" & _
                lvi.SubItems(2).Text
                cmd.CommandText = cmdtext
                cmd.ExecuteScalar()
                Call GetButtons()
            Next
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Make sure you select a Button to remove", "Error", True, True)
        End Try
    End Sub

    'get buttons for each form when form is updated
    Private Sub GetFormButtons(ByRef myForm As Object)
        ' Walks myForm's controls recursively, descending into Panels, TabControls, nested Forms
        ' and MyLeftBar, and inserts one s3SECURITYBUTTONS row for each Button under the selected
        ' module and screen. Buttons inside other containers, such as a GroupBox, are not reached,
        ' and running it again registers every button again as new rows.
        Dim num As Integer
        Dim myName As String
        Dim myText As String
        For num = 0 To (myForm.Controls.Count - 1)
            If TypeOf (myForm.Controls(num)) Is Panel Then
                Call GetFormButtons(myForm.Controls(num))
            End If
            If TypeOf (myForm.Controls(num)) Is TabControl Then
                Call GetFormButtons(myForm.Controls(num))
            End If
            If TypeOf (myForm.Controls(num)) Is Form Then
                Call GetFormButtons(myForm.Controls(num))
            End If
            If TypeOf (myForm.Controls(num)) Is MyLeftBar Then
                Call GetFormButtons(myForm.Controls(num))
            End If
            If TypeOf (myForm.Controls(num)) Is Button Then
                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = myDad.myOleConnection
                myText = CType(myForm.Controls(num), Button).Text
                myName = CType(myForm.Controls(num), Button).Name
                ' A button with no caption is stored under its control name, so a button named
                ' btSave with no text becomes "No Name{btSave}".
                If myText = "" Then
                    myText = "No Name{" & CType(myForm.Controls(num), Button).Name & "}"
                End If
                Dim cmdtext As String = "INSERT INTO s3SECURITYBUTTONS(SYSID,fMODULEID,fFormID,bBUTTONNAME,bBUTTONSYSNAME) VALUES (" & _
                s3GBCode.GetNewSeed(myDad).ToString & "," & lvModules.SelectedItems(0).SubItems(0).Text & "," & lvScreens.SelectedItems(0).SubItems(0).Text & _
                ",?,?)"
                cmd.CommandText = cmdtext
                cmd.Parameters.AddWithValue("?", myText)
                cmd.Parameters.AddWithValue("?", myName.ToString)
                Try
                    cmd.ExecuteScalar()
                    Call GetButtons()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Make sure you select a module and a screen", "Error", True, True)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Scans the open forms for one whose Name matches the selected screen's form name, ignoring
    ''' case, so "FRMSTOCK" matches an open "frmStock". If several match, the last one wins. With no
    ''' screen selected, the Try absorbs the error and the not-found message appears.
    ''' </summary>
    Private Sub btUpdateForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdateForm.Click
        Dim element As Integer
        Dim fFormgood As Boolean = False

        Dim FormNameX As String
        Dim fForm As Form = Nothing
        For element = 0 To Application.OpenForms.Count - 1
            FormNameX = Application.OpenForms(element).Name
            Try
                If FormNameX.ToUpper = lvScreens.SelectedItems(0).SubItems(2).Text.ToUpper Then
                    fFormgood = True
                    fForm = Application.OpenForms(element)
                End If
            Catch ex As Exception
            End Try
        Next
        If fFormgood Then
            Call GetFormButtons(fForm)
        Else
            s3GBCode.cMsgBoxOK("OK", "Make sure the form is loaded and spelled right.", "Form not found", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Needs a SYSID in tbSYSUSER from btFind. Each checked button gets an access row of a new
    ''' seed, that user and the button SYSID from SubItems(2). On success the row is unchecked so a
    ''' second click does not grant it again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddChecked.Click
        If tbSYSUSER.Text <> "" Then
            For Each lvi As ListViewItem In lvButtons.CheckedItems
                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = myDad.myOleConnection
                Dim cmdtext As String = "INSERT INTO s3SECURITYACCESS(SYSID,USERID,oOPTIONID) VALUES (" & _
                s3GBCode.GetNewSeed(myDad).ToString & "," & tbSYSUSER.Text & "," & lvi.SubItems(2).Text & ")"
                cmd.CommandText = cmdtext
                Try
                    cmd.ExecuteScalar()
                    Call GetUserAccess(tbSYSUSER.Text)
                    lvi.Checked = False
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Make sure you select a button and have a valid user", "Error", True, True)
                End Try
            Next
        Else
            s3GBCode.cMsgBoxOK("OK", "A valid user must be selected", "Error", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each checked right is deleted by the access-row SYSID that GetUserAccess put in SubItems(3),
    ''' and the list is rebuilt for tbSYSUSER after each delete.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemoveRights.Click
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        For Each lvi As ListViewItem In lvUserRIGHTS.CheckedItems
            Dim cmdtext As String = "DELETE FROM s3SECURITYACCESS WHERE SYSID=" & lvi.SubItems(3).Text
            cmd.CommandText = cmdtext
            Try
                cmd.ExecuteScalar()
                Call GetUserAccess(tbSYSUSER.Text)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "Make sure you select an option to remove", "Error", True, True)
            End Try
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemoveAllRights.Click
        ' Only a return of 1 from the confirmation goes on to delete every access row of the user
        ' in tbSYSUSER.
        If s3GBCode.cMsgBox("ok", "cancel", "Remove All rights for this user?", _
            "Remove User Rights", False, False) = 1 Then
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = myDad.myOleConnection
            Dim cmdtext As String = "DELETE FROM s3SECURITYACCESS WHERE USERID=" & tbSYSUSER.Text
            cmd.CommandText = cmdtext
            Try
                cmd.ExecuteScalar()
                Call GetUserAccess(tbSYSUSER.Text)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "Make sure you have selected a vaild user", "Error", True, True)
            End Try
        End If
    End Sub

    Private Sub bAddUserToUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddUserToUser.Click
        ' Copying is gated by s3GBCode.CanUserAccess for this form and the clicked control's name,
        ' checked against the logged-in myDad.UserId. It copies the rights of tbCopySYS, filled by
        ' bCopyUser, onto tbSYSUSER, filled by btFind.
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            Call CopyUserAccess(tbSYSUSER.Text, tbCopySYS.Text)
        End If
    End Sub

    Private Sub bCopyUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopyUser.Click
        ' Mirrors btFind for the source user of a copy, filling tbCopySYS but loading no rights
        ' list.
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        Dim cmdtext As String = "SELECT TOP 1 SYSID from s3USER where USERNAME =?"
        cmd.CommandText = cmdtext
        cmd.Parameters.AddWithValue("?", tbCopyUser.Text)
        Try
            tbCopySYS.Text = cmd.ExecuteScalar
            If tbCopySYS.Text = "" Then
                s3GBCode.cMsgBoxOK("OK", "User does not exist", "Error", True, True)
                tbCopySYS.Text = ""
            Else
                tbCopyUser.Text = tbCopyUser.Text.ToUpper
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
        End If
    End Sub

    ''' <summary>
    ''' The list is refilled each time it opens, so it offers only the names of forms open right
    ''' now, the same names btUpdateForm searches.
    ''' </summary>
    Private Sub tbFormName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFormName.DropDown
        tbFormName.Items.Clear()
        Dim i As Int16
        For i = 0 To Application.OpenForms.Count - 1
            tbFormName.Items.Add(Application.OpenForms(i).Name)
        Next
    End Sub

    Private Sub tbFormName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFormName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the help title. It falls back to "Help" when the
    ''' late-bound read fails or the text is empty, and passes this form's name and the control's
    ''' name to s3GBCode.ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim S As String
        Try
            S = sender.text
        Catch ex As Exception
            S = "Help"
        End Try
        If S = "" Then S = "Help"
        Call s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, S, Nothing)
    End Sub
    ''' <summary>
    ''' Depth-first: a control's children are wired before the control itself, and every control
    ''' reached gets DoHelp on MouseHover. Running it twice would attach a second handler to each
    ''' control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then
                ItterateControls(c)
            End If
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Help is wired once at load, so controls added afterwards get no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ItterateControls(Me)
    End Sub
End Class
