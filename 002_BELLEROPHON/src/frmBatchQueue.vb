' Shows the machines of one machine group as a row of docked queue panels, one frmBatchQueues per
' machine. popGroupMenu fills the group combo and two hidden lists from the same query and selects
' the default group, which sets GlobGroupNumber; loadSawLists then rebuilds the panels for that
' group. After popGroupMenu sets bGroup, changing the combo, clicking MainLbl or a Timer1 tick
' reloads the panels. FormLoad must run after myDad is assigned, because both queries use its
' connections.
Imports System.Drawing.Drawing2D
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class frmBatchQueue
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon
    Public bGroup As Boolean = False
    Private GlobGroupNumber As String
    Private GlobGroupName As String

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next

        ' The brush fades from white to the stdCRed/stdCGreen/stdCBlue colour across the client
        ' area; On Error Resume Next lets painting carry on if any step fails.
        Dim LinBGrush As New LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)

        e.Graphics.FillRectangle(LinBGrush, ClientRectangle)

        'Clean up
        LinBGrush.Dispose()

    End Sub
    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private Sub frmBatchQueue_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Each cleanup step has its own Try, so a failure clearing the owner's flag still lets
        ' DelUserScreen run.
        Try
            mymum.bmyBatches = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    Public Sub FormLoad()
        popGroupMenu()
        loadSawLists()
    End Sub
    Public Sub loadSawLists()
        ' Controls.Clear detaches controls without disposing them, so the old panels are collected
        ' first and disposed after the collection is emptied.
        Dim oldChildren As New System.Collections.Generic.List(Of Control)
        For Each c As Control In pMain.Controls
            If TypeOf c Is frmBatchQueues Then oldChildren.Add(c)
        Next
        pMain.Controls.Clear()
        For Each c As Control In oldChildren
            c.Dispose()
        Next
        Dim myDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim myDataTable As DataTable
        Dim rs As ADODB.Recordset

        Dim sqlstr As String = ""

        rs = New ADODB.Recordset
        sqlstr = " SELECT sSYSMACHINES, sMNAME, sGROUPID , sGROUPNAME "
        sqlstr += " FROM agMACHINES inner join agMACHINEGROUPS on agMACHINEGROUPS.sSYSMACHINEGROUPS = sGROUPID "
        ' Single quotes in the group ID are doubled so the value stays a literal in the SQL text.
        sqlstr += " WHERE sGROUPID = '" & Replace(GlobGroupNumber, "'", "''") & "' "
        sqlstr += " ORDER BY sMNAME asc"
        rs.Open(sqlstr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlstr, myDad.myOleConnection)
        myDataTable = New DataTable("saw lists")
        myDataAdapter.Fill(myDataTable)

        If rs.RecordCount > 0 Then
            Dim mnus As String
            'load up panels for each saw
            rs.MoveLast()
            While Not rs.BOF

                mnus = "frmBatchQueues"
                Dim newchild As New frmBatchQueues
                newchild.TopLevel = False
                newchild.Dock = DockStyle.Left
                newchild.Visible = True
                newchild.myDad = myDad
                ' The panel's fields are set before formstart, so formstart can use the machine
                ' ID, name and connection owner.
                newchild.Saw = Convert.ToInt64(rs("sSYSMACHINES").Value)
                newchild.machineName = rs("sMNAME").Value.ToString
                pMain.Controls.Add(newchild)
                ' load panel and relationship specific fields
                newchild.formstart()
                rs.MovePrevious()
            End While
        End If
        rs.Close()

    End Sub

    Private Sub MainLbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainLbl.Click
        loadSawLists()
    End Sub

    Public Sub popGroupMenu()
        GroupCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Dim myDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim myDataTable As DataTable
        Dim rs As ADODB.Recordset

        Dim sqlstr As String = ""

        rs = New ADODB.Recordset
        sqlstr = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP"
        sqlstr += "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "
        rs.Open(sqlstr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sqlstr, myDad.myOleConnection)
        myDataTable = New DataTable("Groups")
        myDataAdapter.Fill(myDataTable)
        ' Both hidden lists bind to one DataTable, so they share a binding position: moving one
        ' moves the other.
        HiddenGroupIDlist.DataSource = myDataTable
        HiddenGroupIDlist.DisplayMember = "sSYSMACHINEGROUPS"
        HiddenGroupDefault.DataSource = myDataTable
        HiddenGroupDefault.DisplayMember = "sDEFAULTGROUP"

        If rs.RecordCount > 0 Then


            rs.MoveFirst()

            While Not rs.EOF

                ' The items come from the same query and order as the DataTable, so combo index n
                ' matches row n of the hidden lists.
                GroupCombo.Properties.Items.Add(rs.Fields("Machine Group").Value)
                rs.MoveNext()

            End While
        End If
        rs.Close()
        Dim x As Int16 = 0
        Dim y As Int16 = GroupCombo.Properties.Items.Count - 1
        Dim I As Int16
        ' Each item is selected in turn. Through GroupCombo_EditValueChanged this moves the shared
        ' binding position, so HiddenGroupDefault shows that row's flag. The loop stops at the
        ' first row flagged True; on the first call bGroup is still False, so no panels load
        ' during the scan.
        For I = x To y
            GroupCombo.SelectedIndex = I
            If HiddenGroupDefault.Text = "True" Then
                GlobGroupName = GroupCombo.Text
                GlobGroupNumber = HiddenGroupIDlist.Text
                Exit For
            End If
        Next
        ' From here on, combo changes reload the panels.
        bGroup = True
        GroupCombo.Text = GlobGroupName
    End Sub

    Private Sub GroupCombo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCombo.EditValueChanged

        ' This copies the combo index to the hidden list, which relies on the matching order
        ' described above.
        HiddenGroupIDlist.SelectedIndex = GroupCombo.SelectedIndex
        GlobGroupName = GroupCombo.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
        If bGroup Then
            loadSawLists()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        loadSawLists()
    End Sub

    Private Sub frmBatchQueue_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        GroupCombo.Location = New System.Drawing.Point(Me.Width - GroupCombo.Width - 3)
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sCap As String
        Try
            ' Late-bound: a sender without a Text property falls back to "Help", as does an empty
            ' caption.
            sCap = sender.text
        Catch ex As Exception
            sCap = "Help"
        End Try
        If sCap = "" Then
            sCap = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, sCap, Nothing)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Recurses depth-first, so nested controls and their containers all get the hover-help
    ''' handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim t As Control

        For Each t In ParentCont.Controls
            If t.Controls.Count > 0 Then
                ItterateControls(t)
            End If
            Try
                AddHandler t.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
