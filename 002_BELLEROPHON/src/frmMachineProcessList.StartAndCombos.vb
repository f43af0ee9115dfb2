' Sets up the machine process list form and reacts to group and week changes. formstart fills the
' group and order type combos from the database, makes combos list-only and the total boxes
' read-only, and loads the route machine lists. It then selects the first item in several combos,
' sets the week to this Monday and refreshes the material and main lists. Choosing a group sets
' the shared GlobGroupName, GlobGroupNumber and globGroupdispType, which the machine loads use.
' Option Strict Off allows the late-bound calls in brightnessCheck.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

    '''''''''''''' stuff for data loaded on program start  
    '''''''''''''' stuff for the ado and user feilds
    '''''''''''''' stuff for machine grid starting with this one below
    '''''''''''''' stuff for cut orders grid starting with this one below




#Region "stuff for data loaded on program start "
#End Region

    ''' <summary>
    ''' Order matters here: popGroupMenu must set the group globals before the machine loads,
    ''' GetKBBtypes must fill cbkbb before its index is set, and GetThisWeek must set MyDate before
    ''' RefreshList uses it.
    ''' </summary>
    Sub formstart()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        popGroupMenu()
        PopOrderTypes()
        Groupcombo2.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        cbkbb.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        cbtype.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        cbmatsys.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        cbmattype.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        cbweeks.Properties.TextEditStyle = TextEditStyles.DisableTextEditor
        cbday.Properties.TextEditStyle = TextEditStyles.DisableTextEditor

        tbGT1.Properties.ReadOnly = True
        tbGT2.Properties.ReadOnly = True
        tbGT3.Properties.ReadOnly = True
        tbGT4.Properties.ReadOnly = True
        tbGT5.Properties.ReadOnly = True
        tbGT6.Properties.ReadOnly = True
        tbTotalListSize.Properties.ReadOnly = True

        tbcv1.Properties.ReadOnly = True
        tbcv2.Properties.ReadOnly = True
        tbcv3.Properties.ReadOnly = True
        tbcv4.Properties.ReadOnly = True
        tbcv5.Properties.ReadOnly = True
        tbcv6.Properties.ReadOnly = True

        tbweek.Properties.ReadOnly = True
        tbplantot.Properties.ReadOnly = True
        PlanSawMachinesLoad()
        sawSendMachinesLoad()
        Me.cbday.SelectedIndex = 0
        Me.cbweeks.SelectedIndex = 0
        ' Relies on PopOrderTypes having already filled cbtype.
        Me.cbtype.SelectedIndex = 0
        GetKBBtypes()
        Me.cbkbb.SelectedIndex = 0
        Me.cbkbb2.SelectedIndex = 0

        GetThisWeek()
        RefreshMatList()
        RefreshList()
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub


    Private Sub PopOrderTypes()

        ' Clearing first means a repeat call rebuilds the list rather than appending duplicates.
        cbtype.Properties.Items.Clear()
        Dim REC8 As ADODB.Recordset
        REC8 = New ADODB.Recordset
        Dim StrSQL8 As String
        StrSQL8 = "SELECT * FROM s3ORDERTYPELEVEL3"
        ' A keyset cursor is used so RecordCount gives a real count; an ADO forward-only cursor
        ' would report -1. An empty table leaves the combo empty.
        REC8.Open(StrSQL8, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        'populate combo
        If REC8.RecordCount > 0 Then
            REC8.MoveFirst()
            While Not REC8.EOF
                cbtype.Properties.Items.Add(REC8.Fields("lDESC").Value)
                REC8.MoveNext()
            End While
        End If
        REC8.Close()
    End Sub
    ''' <summary>
    ''' The parameter is untyped, so any control with ForeColor and BackColor can be passed.
    ''' ForeColor is set to white first, so foreLightness is always 255 and the test reduces to 255
    ''' minus background brightness. On a grey 200,200,200 background, 255 - 200 = 55, which is
    ''' below 125, so the text turns black. On dark blue 0,0,128, 128*114/1000 ≈ 15, and 255 - 15 =
    ''' 240 gives white.
    ''' </summary>
    Shared Function brightnessCheck(ByVal lblObject) As Boolean
        lblObject.ForeColor = Color.White
        ' try setting the controls property
        Try
            If lblObject.backcolor.Name = 0 Then
                lblObject.backcolor = Color.White
            End If
        Catch ex As Exception
        End Try
        Dim withValue As Long = 0
        ' get the label objects background property
        Dim labelRedGround As Short = lblObject.backcolor.R.ToString
        Dim labelGreenGround As Short = lblObject.backcolor.G.ToString
        Dim labelBlueGround As Short = lblObject.backcolor.B.ToString
        Dim labelRedScreen As Short = lblObject.forecolor.R.ToString
        Dim labelGreenScreen As Short = lblObject.forecolor.G.ToString
        Dim labelBlueScreen As Short = lblObject.forecolor.B.ToString


        ' The weights sum to 1000, so dividing by 1000 keeps the brightness in the 0 to 255 range
        ' of each channel.
        Dim screenLightness As Long = (labelRedGround * 299 + labelGreenGround * 587 + labelBlueGround * 114) / 1000
        Dim foreLightness As Long = (labelRedScreen * 299 + labelGreenScreen * 587 + labelBlueScreen * 114) / 1000
        ' calculate the brightness values
        withValue = foreLightness - screenLightness

        If withValue < 125 Then
            lblObject.ForeColor = Color.Black
        Else
            lblObject.ForeColor = Color.White
        End If

    End Function

#Region "stuff for ado and user feilds"

    ''' <summary>
    ''' Each step has its own Try, so a failure clearing the open flag still lets the user screen
    ''' entry for this form's Tag be removed.
    ''' </summary>
    Private Sub frmMachineProcessList_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            myMum.bMyMachineProclist = False
        Catch ex As Exception
        End Try

        Try

            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Receive date section"

    Private Sub GetThisWeek()

        ' Weekday with Monday as first day gives 1 for Monday up to 7 for Sunday, so stepping back
        ' iWeekday - 1 days lands on this week's Monday. On a Wednesday iWeekday is 3 and the date goes back
        ' 2 days. The time of day from Now is kept; only the date part is shown.
        Dim iWeekday As Integer = Weekday(Now, FirstDayOfWeek.Monday)
        MyDate = Now.AddDays(-(iWeekday - 1))
        tbweek.Text = MyDate.ToShortDateString

    End Sub

#End Region

#Region "Routes and Material Combos"

    Sub popGroupMenu()
        Dim selectCommand As OleDb.OleDbDataAdapter
        Dim GridDataSet As System.Data.DataTable

        Groupcombo2.Properties.TextEditStyle = TextEditStyles.DisableTextEditor

        Dim strSQL7 As String = ""
        Dim REC7 As New ADODB.Recordset

        'Need to do this to determine the lowest and highest groups to show.
        strSQL7 = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP"
        ' The same SQL and ordering feed both the recordset for the combo and the DataTable for
        ' the hidden lists, so row i in Groupcombo2 matches row i in HiddenGroupIDlist and
        ' HiddenGroupDefault.
        strSQL7 = strSQL7 & "  FROM agMACHINEGROUPS   " & _
                      "ORDER BY sGROUPNAME DESC "

        REC7.Open(strSQL7, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        selectCommand = New OleDb.OleDbDataAdapter(strSQL7, myDad.myOleConnection)

        ' Fill the dataset.
        GridDataSet = New DataTable("Groups")
        selectCommand.Fill(GridDataSet)


        HiddenGroupIDlist.DataSource = GridDataSet
        HiddenGroupIDlist.DisplayMember = "sSYSMACHINEGROUPS"

        HiddenGroupDefault.DataSource = GridDataSet
        HiddenGroupDefault.DisplayMember = "sDEFAULTGROUP"

        If REC7.RecordCount > 0 Then
            REC7.MoveFirst()
            While Not REC7.EOF

                Groupcombo2.Properties.Items.Add(REC7.Fields("Machine Group").Value)
                REC7.MoveNext()
            End While
        End If

        REC7.Close()

        Dim loop2 As Short
        ' Each selection fires GroupCombo2_EditValueChanged, which moves HiddenGroupIDlist to the
        ' same index. HiddenGroupDefault is bound to the same table, so its text follows, and the
        ' loop stops at the first group whose default flag reads True. If no group is flagged, the
        ' loop ends with the last group selected.
        For loop2 = 0 To (Groupcombo2.Properties.Items.Count - 1)

            Groupcombo2.SelectedIndex = loop2
            If HiddenGroupDefault.Text = "True" Then
                GlobGroupName = Groupcombo2.Text
                GlobGroupNumber = HiddenGroupIDlist.Text
                Exit For
            End If

        Next
        sawSendMachinesLoad()
        Dim sqlCommand As OleDb.OleDbCommand
        Dim Sqlstring As String

        sqlCommand = New OleDb.OleDbCommand

        ' OleDb binds ? placeholders by position, so the parameter name is not used; only the
        ' order of added parameters matters.
        Sqlstring = "select sDISPTYPE from agmachinegroups where ssysmachinegroups = ?"

        sqlCommand.Connection = myDad.myOleConnection

        sqlCommand.CommandText = Sqlstring
        sqlCommand.Parameters.AddWithValue("@group", HiddenGroupIDlist.Text)
        Try
            ' If the query throws, the display type falls back to Colour. If it finds no row,
            ' ExecuteScalar returns Nothing instead.
            globGroupdispType = sqlCommand.ExecuteScalar()
        Catch ex As Exception
            globGroupdispType = "Colour"

        End Try

    End Sub
    Private Sub GroupCombo2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Groupcombo2.EditValueChanged
        Dim sqlCommand As OleDb.OleDbCommand

        Dim Sqlstring As String

        sqlCommand = New OleDb.OleDbCommand

        sqlCommand.Connection = myDad.myOleConnection


        ' Keeps the hidden ID list on the same row as the visible combo, which relies on both
        ' having been filled in the same order. The globals are set before the machine loads so
        ' the loads see the new group.
        HiddenGroupIDlist.SelectedIndex = Groupcombo2.SelectedIndex
        GlobGroupName = Groupcombo2.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
        LabelControl9.Text = "Routes for " & Groupcombo2.Text
        sawSendMachinesLoad()
        PlanSawMachinesLoad()

        Sqlstring = "select sDISPTYPE from agmachinegroups where ssysmachinegroups = ?"


        sqlCommand.CommandText = Sqlstring
        sqlCommand.Parameters.AddWithValue("@group", HiddenGroupIDlist.Text)
        Try
            globGroupdispType = sqlCommand.ExecuteScalar()
        Catch ex As Exception
            globGroupdispType = "Colour"

        End Try
    End Sub

#End Region

#Region "Machine Combos"
#End Region

#Region "stuff for machine grid starting with this one below"

    Private Sub btWCBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btwcback.Click

        'take the date back by 7.
        MyDate = MyDate.AddDays(-7)
        tbweek.Text = MyDate.ToShortDateString

        ' Both the main list and the cut list are refreshed so they show the same week.
        RefreshList()
        RefreshCutList()

    End Sub

    Private Sub btWCFWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btwcfwd.Click

        'up the date by 7.
        MyDate = MyDate.AddDays(7)
        tbweek.Text = MyDate.ToShortDateString

        RefreshList()
        RefreshCutList()

    End Sub
#End Region

End Class
