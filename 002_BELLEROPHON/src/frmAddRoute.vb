''' <summary>
''' A form for maintaining route stages. It lists rows of s3ROUTESTAGES joined to their machine
''' group and lets the user add, update and delete them with positional OleDb commands, refreshing
''' the list after each change. FormStart fills the group combo, picking the default group, and then
''' the list; nothing in this class calls it, so the caller runs it. Both steps read through the
''' parent form in myDad. The chosen group's id is held in GlobGroupNumber and written as rGROUPID.
''' Selecting a row copies its columns into the edit boxes, and the SYSID box decides which row an
''' update changes.
''' </summary>
Public Class frmAddRoute
    Public mymum As frmBellerophon
    Public MainForm As Windows.Forms.Form
    ''' <summary>
    ''' Holds the id of the chosen group, read from HiddenGroupIDlist. It stays Nothing until
    ''' popGroupMenu or a combo change sets it, and in that case inserts and updates send an empty
    ''' string.
    ''' </summary>
    Dim GlobGroupNumber As String
    Dim GlobGroupname As String
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Set to True once popGroupMenu has filled the group combo.
    ''' </summary>
    Public bGroup2 As Boolean = False

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' add gradient background
        On Error Resume Next
        Dim b As System.Drawing.Drawing2D.LinearGradientBrush
        b = New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, System.Drawing.Color.White, System.Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set, only the base background from the line above is drawn.
        If Not bRemote Then
            e.Graphics.FillRectangle(b, Me.ClientRectangle)
        End If
        b.Dispose()
    End Sub
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failure in the first (for example mymum being Nothing) still
    ''' lets DelUserScreen run.
    ''' </summary>
    Private Sub frmAddRoute_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bmyroutes = False
        Catch
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch
        End Try
    End Sub
    Sub FormStart()
        GroupCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ' The groups are loaded before the list.
        popGroupMenu()
        UpdateList()
    End Sub
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    Sub UpdateList()
        Dim rsTemp As New ADODB.Recordset
        Dim sSQL2 As String
        ' Because of the inner join, a route whose rGROUPID matches no machine group does not
        ' appear in the list.
        sSQL2 = "SELECT SYSID, rROUTECODE, rROUTEDESCRIPTION, rRouteCost, sGROUPNAME FROM s3ROUTESTAGES inner join agMACHINEGROUPS on rGROUPID = agMACHINEGROUPS.sSYSMACHINEGROUPS ORDER BY sGROUPNAME, rROUTEDESCRIPTION "
        rsTemp.Open(sSQL2, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        Dim NewLine As ListViewItem
        Try

            ' Clear runs before MoveFirst, so an empty result still empties the list.
            Me.lvROUTES.Items.Clear()
            ' MoveFirst throws on an empty recordset, so an empty table also ends in the Beep
            ' below.
            rsTemp.MoveFirst()
            While Not rsTemp.EOF
                NewLine = New ListViewItem(rsTemp.Fields("rROUTEDESCRIPTION").Value.ToString)
                NewLine.SubItems.Add(rsTemp.Fields("rROUTECODE").Value.ToString)
                NewLine.SubItems.Add(rsTemp.Fields("rROUTECOST").Value.ToString)
                ' The subitem positions are 0 description, 1 code, 2 cost, 3 SYSID and 4 group
                ' name; the delete, select and update handlers read them by these indexes.
                NewLine.SubItems.Add(rsTemp.Fields("SYSID").Value.ToString)
                NewLine.SubItems.Add(rsTemp.Fields("sGROUPNAME").Value.ToString)
                lvROUTES.Items.Add(NewLine)
                rsTemp.MoveNext()
            End While

        Catch ex As Exception
            Beep()
        End Try
        rsTemp.Close()

    End Sub

    Private Sub btAddColourSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddColourSelection.Click
        ' The group is not checked here; when none is chosen, rGROUPID is written as an empty
        ' string.
        If tbCost.Text <> "" And tbCode.Text <> "" And tbRoute.Text <> "" Then

            Dim EPcom As New OleDb.OleDbCommand
            Dim sEP As String
            sEP = "INSERT INTO s3ROUTESTAGES (SYSID,rROUTEDESCRIPTION,rROUTECODE,rROUTECOST, rGROUPID) VALUES (" & _
            GetNewSeed(myDad).ToString & ",?,?,?,?)"
            EPcom.Connection = myDad.myOleConnection
            EPcom.CommandText = sEP
            EPcom.Parameters.AddWithValue("@Route", tbRoute.Text)
            EPcom.Parameters.AddWithValue("@Code", tbCode.Text)
            EPcom.Parameters.AddWithValue("@Cost", tbCost.Text)
            EPcom.Parameters.AddWithValue("@Group", If(GlobGroupNumber, ""))

            Try
                ' This command returns no rows, so the result is ignored; only an exception
                ' matters.
                EPcom.ExecuteScalar()
                UpdateList()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            cMsgBoxOK("OK", "Please fill in all fields", "Error on Add", True, True)
        End If
    End Sub

  Private Sub btRemoveSelCol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRemoveSelCol.Click
    Dim i As Integer
    ' Rows are deleted only in the database during the loop, and the ListView is rebuilt by
    ' UpdateList after it, so the indexes stay valid throughout.
    For i = 0 To lvROUTES.Items.Count - 1
      If lvROUTES.Items(i).Checked = True Then
        Dim EPcom As New OleDb.OleDbCommand
        Dim sEP As String
        sEP = "DELETE FROM s3ROUTESTAGES WHERE SYSID=?"
        EPcom.Connection = myDad.myOleConnection
        EPcom.CommandText = sEP
        EPcom.Parameters.AddWithValue("@SysId", lvROUTES.Items(i).SubItems(3).Text)
        Try
          ' A failed delete is skipped silently and the remaining checked rows are still
          ' processed.
          EPcom.ExecuteScalar()
        Catch ex As Exception
        End Try
      End If
    Next
    UpdateList()
  End Sub

    Private Sub btUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btUpdate.Click
        ' tbSYS is filled only by selecting a list row, so an update needs a selection first.
        If tbSYS.Text <> "" And tbCost.Text <> "" And tbCode.Text <> "" And tbRoute.Text <> "" Then

            Dim EPcom As New OleDb.OleDbCommand
            Dim sEP As String
            sEP = "UPDATE s3ROUTESTAGES SET rROUTEDESCRIPTION=?, rROUTECODE=?,rROUTECOST=?,rGROUPID=?" & _
            " WHERE SYSID=?"
            EPcom.Connection = myDad.myOleConnection
            EPcom.CommandText = sEP
            EPcom.Parameters.AddWithValue("@Route", tbRoute.Text)
            EPcom.Parameters.AddWithValue("@Code", tbCode.Text)
            EPcom.Parameters.AddWithValue("@Cost", tbCost.Text)
            EPcom.Parameters.AddWithValue("@Group", If(GlobGroupNumber, ""))
            ' SysId is added last to match the position of the WHERE marker, after the four SET
            ' markers.
            EPcom.Parameters.AddWithValue("@SysId", tbSYS.Text)

            Try
                EPcom.ExecuteScalar()
                ' The boxes are cleared only after a successful update; on failure they keep the
                ' typed values.
                tbCode.Text = ""
                tbSYS.Text = ""
                tbRoute.Text = ""
                tbCost.Text = ""
                UpdateList()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            cMsgBoxOK("OK", "Please select a route to amend and fill in all fields", "Error on Update", True, True)
        End If
    End Sub

    Private Sub lvROUTES_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvROUTES.SelectedIndexChanged
        Try
            ' SelectedIndexChanged also fires when the selection is cleared. Then SelectedItems(0)
            ' throws, the Catch swallows it, and the boxes keep their last values.
            tbCode.Text = lvROUTES.SelectedItems(0).SubItems(1).Text
            tbSYS.Text = lvROUTES.SelectedItems(0).SubItems(3).Text
            tbRoute.Text = lvROUTES.SelectedItems(0).SubItems(0).Text
            tbCost.Text = lvROUTES.SelectedItems(0).SubItems(2).Text
            GroupCombo.Text = lvROUTES.SelectedItems(0).SubItems(4).Text
        Catch ex As Exception
        End Try
    End Sub
    Public Sub loadGroups()
    End Sub
    Public Sub popGroupMenu()

        GroupCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Dim sSQL As String = ""
        Dim rsTemp As New ADODB.Recordset
        sSQL = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP"
        sSQL += "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "
        ' The same query runs twice: the recordset fills the combo items and the DataTable feeds
        ' the hidden lists. Both are sorted by sGROUPNAME DESC, so index n means the same group in
        ' all three controls.
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        Dim dt As DataTable = New DataTable("Groups")
        da.Fill(dt)

        ' HiddenGroupIDlist and HiddenGroupDefault share the one table dt, and the group id and
        ' the default flag are read from them by index.
        HiddenGroupIDlist.DataSource = dt
        HiddenGroupIDlist.DisplayMember = "sSYSMACHINEGROUPS"

        HiddenGroupDefault.DataSource = dt
        HiddenGroupDefault.DisplayMember = "sDEFAULTGROUP"

        If rsTemp.RecordCount > 0 Then
            rsTemp.MoveFirst()
            While Not rsTemp.EOF
                GroupCombo.Properties.Items.Add(rsTemp.Fields("Machine Group").Value)
                rsTemp.MoveNext()
            End While
        End If
        rsTemp.Close()

        ' Each combo index is selected in turn. GroupCombo_EditValueChanged moves
        ' HiddenGroupIDlist along, and HiddenGroupDefault shares its table, so its text should
        ' show that row's sDEFAULTGROUP. An Int16 counter limits the loop to 32767 groups.
        Dim Y As Int16
        For Y = 0 To (GroupCombo.Properties.Items.Count - 1)
            GroupCombo.SelectedIndex = Y
            ' The flag is compared as the text "True", so any other rendering of the value never
            ' matches.
            If HiddenGroupDefault.Text = "True" Then
                GlobGroupname = GroupCombo.Text
                GlobGroupNumber = HiddenGroupIDlist.Text
                Exit For
            End If
        Next Y
        bGroup2 = True
        ' The combo is set back to the default group's name, and the name and id are read again so
        ' that both come from the same row.
        GroupCombo.Text = GlobGroupname
        HiddenGroupIDlist.SelectedIndex = GroupCombo.SelectedIndex
        GlobGroupname = GroupCombo.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
    End Sub

    Private Sub GroupCombo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupCombo.EditValueChanged
        ' Copying the index works only because the combo and the hidden list hold the groups in
        ' the same order.
        HiddenGroupIDlist.SelectedIndex = GroupCombo.SelectedIndex
        GlobGroupname = GroupCombo.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
    End Sub

    Private Sub GroupCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCombo.SelectedIndexChanged

    End Sub

   Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
      Dim sHelpTopic As String
      Try
         ' The topic is read late-bound from the hovered control's Text. A control without Text,
         ' or with empty Text, falls back to "Help".
         sHelpTopic = sender.text
      Catch
         sHelpTopic = "Help"
      End Try
      If sHelpTopic = "" Then sHelpTopic = "Help"
      ShowHelp(Me.Name, sender.Name, myDad, sHelpTopic, Nothing)
   End Sub

   ''' <summary>
   ''' Walks the whole control tree depth first, wiring hover help to every nested control as well
   ''' as to the top-level ones.
   ''' </summary>
   Private Sub ItterateControls(ByVal ParentCont As Control)
      Dim Cont As Control
      For Each Cont In ParentCont.Controls
         If Cont.Controls.Count > 0 Then ItterateControls(Cont)
         Try
            AddHandler Cont.MouseHover, AddressOf DoHelp
         Catch
         End Try
      Next
   End Sub

   ''' <summary>
   ''' Two handlers share MyBase.Load: this one wires hover help, and frmBlank_Activated applies the
   ''' skin.
   ''' </summary>
   Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ItterateControls(Me)
   End Sub

End Class
