''' <summary>
''' Dialog that adds either a machine group or a machine, depending on the mode passed to frmstart,
''' which the caller must invoke before showing it. In machine mode, frmstart loads the group list
''' and preselects the default group, so a new machine gets that group's key unless the user picks
''' another. The add button inserts one row through mydad's OLE DB connection, passing the typed
''' name as a positional parameter, then closes and asks mymum to refresh its matching list. Closing
''' always resets the mode to "Groups" and clears the name box, and on load every child control gets
''' a hover handler that opens help.
''' </summary>
Public Class frmMachineGroupPopUp

    Public mydad As frmBellerophon
    Public mymum As frmMachineManagement
    ''' <summary>
    ''' Only "Groups" and "Machines" lead to an insert; any other mode set through frmstart makes
    ''' the add button just clear the text box.
    ''' </summary>
    Public globtype As String = "Groups"

    Dim MachineID As Integer
    Dim MachineName As String

    Dim MachDownTimeID As Integer
    Dim mySQL As String

    Dim GlobGroupName As String
    ''' <summary>
    ''' Holds the sSYSMACHINEGROUPS key of the selected group, written into sGROUPID when a machine
    ''' is added.
    ''' </summary>
    Dim GlobGroupNumber As String

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        TxtGroup.Text = ""
        Close()
    End Sub

    ''' <summary>
    ''' Sets the captions and the dropdown's visibility for the chosen mode, and only in machine
    ''' mode loads the groups before recording the mode.
    ''' </summary>
    Sub frmstart(ByVal screenType As String)

        If screenType = "Groups" Then
            Me.Text = "Add Group"
            ChkDefaultGroup2.Visible = False
            BtnAddGroup.Text = "Add Group"
            GroupDropdown.Visible = False
        ElseIf screenType = "Machines" Then
            Me.Text = "Add Machine"
            ChkDefaultGroup2.Visible = False
            BtnAddGroup.Text = "Add Machine"
            GroupDropdown.Visible = True
            popGroupMenu()
        End If
        globtype = screenType
    End Sub

    Private Sub BtnAddGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddGroup.Click

        If globtype = "Groups" Then
            ' Only a completely empty box is rejected, so a name of spaces is accepted.
            If TxtGroup.Text = "" Then
                cMsgBoxOK("OK", "Assign the group a name by typing in the box", "Groups", False, False)

            Else
                Dim SQLString As String
                SQLString = ""
                Dim myadoCommand As Data.OleDb.OleDbCommand
                Dim MyRecordset As New ADODB.Recordset
                Dim mySysID As Long = GetNewSeed(mydad)

                SQLString = "INSERT INTO agMACHINEGROUPS ( sSYSMACHINEGROUPS, sGROUPNAME, sDEFAULTGROUP, sROUTINGCHOICE, sDISPTYPE )"
                SQLString = SQLString & "   VALUES ('" & (GetNewSeed(mydad)).ToString
                ' OLE DB matches "?" placeholders by position, not by name, so this single
                ' parameter fills the only placeholder.
                SQLString = SQLString & "', ?"
                SQLString = SQLString & ", '" & "False"
                SQLString = SQLString & "','" & "Fewest jobs"
                SQLString = SQLString & "','" & "Colour"
                SQLString = SQLString & "')"
                myadoCommand = New Data.OleDb.OleDbCommand()
                myadoCommand.CommandText = SQLString
                myadoCommand.Parameters.AddWithValue("?", TxtGroup.Text)
                myadoCommand.Connection = mydad.myOleConnection
                myadoCommand.ExecuteScalar()
                ' Closing first runs the FormClosed handler, which resets globtype to "Groups"
                ' before the parent list is refreshed.
                Me.Close()
                mymum.popGroups()
            End If
        ElseIf globtype = "Machines" Then
            MachineID = (GetNewSeed(mydad)).ToString
            MachineName = TxtGroup.Text

            mySQL = "INSERT INTO agMACHINES ( sSYSMACHINES, sMNAME, sCAPACITY, sGROUPID,sWEEKCAPACITY,sALERTFLAG ,sALERTLIMIT )"
            mySQL = mySQL & "   VALUES ('" & MachineID
            mySQL = mySQL & "' , ?"
            mySQL = mySQL & " , '" & "False"
            ' GlobGroupNumber comes from the default chosen in popGroupMenu or from the last
            ' dropdown change.
            mySQL = mySQL & "' , '" & GlobGroupNumber
            mySQL = mySQL & "' , '" & "0"
            mySQL = mySQL & "' , '" & "False"
            mySQL = mySQL & "' , '" & "0"
            mySQL = mySQL & "') "

            Dim myadoCommand As Data.OleDb.OleDbCommand
            myadoCommand = New Data.OleDb.OleDbCommand()
            myadoCommand.CommandText = mySQL
            myadoCommand.Parameters.AddWithValue("?", MachineName)
            myadoCommand.Connection = mydad.myOleConnection
            myadoCommand.ExecuteScalar()

            Me.Close()
            mymum.PopMachines()
        End If
        TxtGroup.Text = ""
    End Sub

    Sub popGroupMenu()

        ' Typing is disabled so the dropdown text can only be an existing group name.
        GroupDropdown.Properties.Items.Clear()
        GroupDropdown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

        Dim sSQL As String = ""

        Dim MyRecordset As New ADODB.Recordset
        sSQL = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP"
        sSQL = sSQL & "  FROM agMACHINEGROUPS " & _
                " ORDER BY sGROUPNAME DESC "


        ' A keyset cursor gives a usable RecordCount, and the names are added in the same
        ' descending order as the rows in GroupTable, so a dropdown index matches the same row
        ' index in the hidden lists.
        MyRecordset.Open(sSQL, mydad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        Dim GroupAdapter As New OleDb.OleDbDataAdapter(sSQL, mydad.myOleConnection)
        Dim GroupTable As New DataTable("Groups")

        GroupAdapter.Fill(GroupTable)
        Me.hiddenGrouplist.DataSource = GroupTable
        Me.hiddenGrouplist.DisplayMember = "sSYSMACHINEGROUPS"

        ' Both hidden lists share the same DataTable, so on this form they share one binding
        ' position, and moving one moves the other.
        Me.hiddendefaultlist.DataSource = GroupTable
        Me.hiddendefaultlist.DisplayMember = "sDEFAULTGROUP"

        If MyRecordset.RecordCount > 0 Then
            MyRecordset.MoveFirst()

            While Not MyRecordset.EOF

                GroupDropdown.Properties.Items.Add(MyRecordset.Fields("Machine Group").Value)
                MyRecordset.MoveNext()
            End While

        End If
        MyRecordset.Close()
        Dim i2 As Int16
        ' Selecting each index runs EditValueChanged, which moves the shared hidden position. For
        ' example, with rows "B" (default "True") and "A", index 0 matches and the loop stops. If
        ' no row matches, the values from the last selection remain.
        For i2 = 0 To GroupDropdown.Properties.Items.Count - 1
            GroupDropdown.SelectedIndex = i2
            If Me.hiddendefaultlist.Text = "True" Then
                GlobGroupName = Me.GroupDropdown.Text
                GlobGroupNumber = Me.hiddenGrouplist.Text
                Exit For
            End If

        Next

        GroupDropdown.Text = GlobGroupName

    End Sub

    ''' <summary>
    ''' Keeps the hidden key list on the same row as the dropdown, so the key stays paired with the
    ''' displayed name.
    ''' </summary>
    Private Sub GroupDropdown_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupDropdown.EditValueChanged
        hiddenGrouplist.SelectedIndex = GroupDropdown.SelectedIndex
        GlobGroupName = GroupDropdown.Text
        GlobGroupNumber = hiddenGrouplist.Text
    End Sub

    Private Sub frmMachineGroupPopUp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        globtype = "Groups"
        TxtGroup.Text = ""
    End Sub


    ''' <summary>
    ''' Reads the sender's Text late-bound; if the control has no Text or it is empty, the keyword
    ''' falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)

        Dim strHelpKeyword As String
        Try
            strHelpKeyword = sender.text
        Catch ex As Exception
            strHelpKeyword = "Help"
        End Try
        If strHelpKeyword = "" Then
            strHelpKeyword = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, mydad, strHelpKeyword, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses depth-first, so nested controls get the handler too, but the form passed in at the
    ''' top does not.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        For Each ctrl As System.Windows.Forms.Control In ParentCont.Controls


            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
