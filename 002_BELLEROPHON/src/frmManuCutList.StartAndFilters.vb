' Sets up the cut-list form and keeps its filters in step with each other. FormStart fills the
' order-type, machine-group, saw, KBB and material pickers, sets the week to this Monday and loads
' the plan. Each visible drop-down is paired with a hidden list filled from the same query, and
' the shared index turns a chosen name into its database id. The chosen group (GlobGroupName,
' GlobGroupNumber, globGroupdispType) decides which saws are loaded, and the chosen saw and day
' drive GetDayColours, which paints six colour slots from s3CUTPLAN. getColours, getMaterialType
' and getKBBType turn the current picks into SQL fragments or text for the cut-list query, and
' changing the day, week, saw or material refreshes both the plan slots and the cut list.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing the parent's bCutLists flag still
    ''' lets the screen be removed from the user-screen record.
    ''' </summary>
    Private Sub frmDispSched_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bCutLists = False
        Catch ex As Exception
        End Try

        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on Load despite its name, so the shared skin is applied once when the form is first
    ''' shown.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Skin(Me)
    End Sub

    Private Sub GetThisWeek()
        ' Weekday with Monday as first day gives 1 for Monday through 7 for Sunday, so stepping
        ' back (value - 1) days lands on this week's Monday; e.g. on a Thursday it returns 4 and
        ' MyDate moves back 3 days. MyDate keeps the current time of day, and only the date is
        ' shown.
        Dim monday As Integer = Weekday(Now, FirstDayOfWeek.Monday)
        MyDate = Now.AddDays(-(monday - 1))
        tbWeek.Text = MyDate.ToShortDateString
    End Sub

    Public Sub FormStart()
        Cursor.Current = Cursors.WaitCursor
        ' popGroupMenu must run before the two saw loaders because they filter on the
        ' GlobGroupNumber it sets, and cbType is filled here before its index is set below.
        Call PopOrderTypes()
        Call popGroupMenu()
        Call PlanSawMachinesLoad()
        Call sawSendMachinesLoad()
        ' cbDay's change handler and the plan-saw loader already call RefreshList and
        ' RefreshCutList before GetThisWeek has set MyDate and before RefreshMatList has filled
        ' the materials; the closing calls run once every filter is set.
        cbDay.SelectedIndex = 0
        cbWeeks.SelectedIndex = 0
        cbType.SelectedIndex = 0
        Call GetKBBtypes()
        cbKBB.SelectedIndex = 0
        cbKBB2.SelectedIndex = 0
        Call GetThisWeek()
        ' Selecting the first material runs RefreshCutList through the cbMatType and cbMatSys
        ' handlers, so RefreshList is the only refresh called directly afterwards.
        Call RefreshMatList()
        Call RefreshList()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PopOrderTypes()
        Dim orderTypeRecordset As New ADODB.Recordset
        Dim sSQL As String
        sSQL = "SELECT * FROM s3ORDERTYPELEVEL3"
        ' A keyset cursor is used so RecordCount is known; cbType is not cleared first, so each
        ' call appends the rows again.
        orderTypeRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If orderTypeRecordset.RecordCount > 0 Then
            orderTypeRecordset.MoveFirst()
            While Not orderTypeRecordset.EOF
                cbType.Items.Add(orderTypeRecordset.Fields("lDESC").Value)
                orderTypeRecordset.MoveNext()
            End While
        End If
        orderTypeRecordset.Close()
    End Sub

    Public Sub popGroupMenu()
        GroupCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Dim sSQL As String = ""
        Dim machinesRecordset As New ADODB.Recordset
        ' The groups are read twice with the same SQL: the ADODB rows give the combo's names and
        ' the OleDb DataTable feeds both hidden lists, so combo index i and DataTable row i
        ' describe the same group as long as both reads return the same order.
        sSQL = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP" & _
         "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "


        machinesRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        Dim sqlDA2 As New Data.OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)

        Dim machineDT As New Data.DataTable("Groups")

        sqlDA2.Fill(machineDT)

        HiddenGroupIDlist.DataSource = machineDT
        HiddenGroupIDlist.DisplayMember = "sSYSMACHINEGROUPS"

        ' Both hidden lists are bound to the same DataTable on this form, so they share one
        ' binding position; moving HiddenGroupIDlist also moves HiddenGroupDefault to that row.
        HiddenGroupDefault.DataSource = machineDT
        HiddenGroupDefault.DisplayMember = "sDEFAULTGROUP"

        If machinesRecordset.RecordCount > 0 Then
            machinesRecordset.MoveFirst()
            While Not machinesRecordset.EOF
                GroupCombo.Properties.Items.Add(machinesRecordset.Fields("Machine Group").Value)
                machinesRecordset.MoveNext()
            End While
        End If
        machinesRecordset.Close()
        Dim i As Short
        ' Selecting each combo row raises SelectedIndexChanged and EditValueChanged, which move
        ' the hidden lists and set GlobGroupName and GlobGroupNumber. The loop stops at the first
        ' row whose sDEFAULTGROUP reads True; with no default the globals end on the last row, and
        ' with no groups the loop does nothing.
        For i = 0 To (GroupCombo.Properties.Items.Count - 1)
            GroupCombo.SelectedIndex = i
            If HiddenGroupDefault.Text = "True" Then
                GlobGroupName = GroupCombo.Text
                GlobGroupNumber = HiddenGroupIDlist.Text
                Exit For
            End If
        Next

        ' If bGroups was still False, the EditValueChanged calls raised by the loop above skipped
        ' the saw reloads; FormStart loads the saw lists right after this.
        bGroups = True

        'get groups dispType
        Dim sqlLocal3 As String
        Dim OleDbCommand3 As New Data.OleDb.OleDbCommand

        sqlLocal3 = "select sDISPTYPE from agmachinegroups " & _
        "where ssysmachinegroups = ?"

        OleDbCommand3.Connection = myDad.myOleConnection
        OleDbCommand3.CommandText = sqlLocal3
        ' OleDb uses positional ? markers, so the parameter name is only a label; the value is the
        ' id of the row the hidden list now shows.
        OleDbCommand3.Parameters.AddWithValue("@ssysmachinegroups", HiddenGroupIDlist.Text)

        ' Any failure of this lookup leaves the group's display type as "Colour".
        Try
            globGroupdispType = OleDbCommand3.ExecuteScalar
        Catch ex As Exception
            globGroupdispType = "Colour"
        End Try

    End Sub

    Private Sub GroupCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCombo.SelectedIndexChanged
        ' As for the saw drop-downs: the hidden id list follows the combo's row.
        HiddenGroupIDlist.SelectedIndex = GroupCombo.SelectedIndex
    End Sub

    Private Sub GroupCombo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCombo.EditValueChanged


        ' The hidden id list is moved before its text is read, so GlobGroupNumber is the id of the
        ' chosen group.
        HiddenGroupIDlist.SelectedIndex = GroupCombo.SelectedIndex

        GlobGroupName = GroupCombo.Text
        GlobGroupNumber = HiddenGroupIDlist.Text
        ' Once bGroups is True, a new group reloads both saw lists, and the plan-saw reload in
        ' turn refreshes the plan slots and the cut list.
        If bGroups = True Then
            Call PlanSawMachinesLoad()
            Call sawSendMachinesLoad()
        Else
        End If

        'get groups dispType
        Dim sqlLocal3 As String
        Dim OleDbCommand3 As New Data.OleDb.OleDbCommand

        sqlLocal3 = "select sDISPTYPE from agmachinegroups " & _
        "where ssysmachinegroups = ?"

        OleDbCommand3.Connection = myDad.myOleConnection
        OleDbCommand3.CommandText = sqlLocal3
        OleDbCommand3.Parameters.AddWithValue("@ssysmachinegroups", HiddenGroupIDlist.Text)

        ' Same lookup as in popGroupMenu, repeated so the display type follows every group change.
        Try
            globGroupdispType = OleDbCommand3.ExecuteScalar
        Catch ex As Exception
            globGroupdispType = "Colour"
        End Try

    End Sub

    Private Sub frmManuCutList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The single-Integer Point constructor takes X from the low 16 bits and Y from the high 16
        ' bits, so any width under 65536 gives Y = 0: the combo sits on the top edge, 3 pixels in
        ' from the right. E.g. a form 1000 wide with a combo 200 wide gives X = 797.
        GroupCombo.Location = New System.Drawing.Point(Me.Width - GroupCombo.Width - 3)
    End Sub

    Private Sub btWCBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWCBack.Click
        ' Moving by whole weeks keeps MyDate on the Monday set by GetThisWeek.
        MyDate = MyDate.AddDays(-7)
        tbWeek.Text = MyDate.ToShortDateString
        RefreshList()
        RefreshCutList()
    End Sub

    Private Sub btWCFWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWCFWD.Click
        MyDate = MyDate.AddDays(7)
        tbWeek.Text = MyDate.ToShortDateString()
        RefreshList()
        RefreshCutList()
    End Sub

    Public Sub sawSendMachinesLoad()
        SawToSendDropDown.Properties.Items.Clear()

        SawToSendDropDown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

        Dim sSQL As String = ""
        Dim machinesRecordset As New ADODB.Recordset
        ' The group id is quoted as text with single quotes doubled, so an id containing a quote
        ' stays inside the literal.
        sSQL = "SELECT sSYSMACHINES, sMNAME FROM agMACHINES WHERE sGROUPID  = '" & Replace(GlobGroupNumber, "'", "''") & "'   ORDER BY sMNAME asc"


        machinesRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' Same double-read pattern as popGroupMenu: machine names go to the drop-down and ids to
        ' the hidden list, matched by position.
        Dim sqlDA2 As New Data.OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)

        Dim machineDT As New Data.DataTable("Machines")

        sqlDA2.Fill(machineDT)

        ' This list gets its own DataTable, so its position moves independently of the plan-saw
        ' list.
        hiddenSawToSendList.DataSource = machineDT
        hiddenSawToSendList.DisplayMember = "sSYSMACHINES"

        If machinesRecordset.RecordCount > 0 Then
            machinesRecordset.MoveFirst()
            While Not machinesRecordset.EOF
                SawToSendDropDown.Properties.Items.Add(machinesRecordset.Fields("sMNAME").Value)
                machinesRecordset.MoveNext()
            End While
        End If
        machinesRecordset.Close()
        ' Selecting the first saw raises SelectedIndexChanged, which moves the hidden id list to
        ' row 0.
        SawToSendDropDown.SelectedIndex = 0
    End Sub

    Private Sub SawToSendDropDown_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SawToSendDropDown.SelectedIndexChanged
        hiddenSawToSendList.SelectedIndex = SawToSendDropDown.SelectedIndex
    End Sub

    Public Sub PlanSawMachinesLoad()
        planForSawDropDown.Properties.Items.Clear()
        planForSawDropDown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Dim sSQL As String = ""
        Dim machinesRecordset As New ADODB.Recordset
        sSQL = "SELECT sSYSMACHINES, sMNAME FROM agMACHINES WHERE sGROUPID  = '" & Replace(GlobGroupNumber, "'", "''") & "'  ORDER BY sMNAME asc"

        machinesRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        Dim sqlDA2 As New Data.OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)

        Dim machineDT As New Data.DataTable("Machines")

        sqlDA2.Fill(machineDT)

        HiddenPlanForSawList.DataSource = machineDT
        HiddenPlanForSawList.DisplayMember = "sSYSMACHINES"

        If machinesRecordset.RecordCount > 0 Then
            machinesRecordset.MoveFirst()
            While Not machinesRecordset.EOF
                planForSawDropDown.Properties.Items.Add(machinesRecordset.Fields("sMNAME").Value)
                machinesRecordset.MoveNext()
            End While
        End If
        machinesRecordset.Close()
        ' Unlike the send-to list, this selection change also runs RefreshList and RefreshCutList,
        ' so each reload repaints the plan for the first saw.
        planForSawDropDown.SelectedIndex = 0
    End Sub

    Private Sub MachineRefreshDropdown_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles planForSawDropDown.SelectedIndexChanged
        ' The hidden list must move first, since RefreshList reads the saw id from its text.
        HiddenPlanForSawList.SelectedIndex = planForSawDropDown.SelectedIndex
        RefreshList()
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Resets all six slots to their unplanned look; Tag 0 together with the unchecked, disabled
    ''' include boxes means a slot left empty by GetDayColours adds nothing to getColours.
    ''' </summary>
    Private Sub ClearAll()

        tbMon1Perc.Text = ""
        tbMon2Perc.Text = ""
        tbMon3Perc.Text = ""
        tbMon4Perc.Text = ""
        tbMon5Perc.Text = ""
        tbMon6Perc.Text = ""

        tbMon1.Text = "Empty"
        tbMon1.Tag = 0
        tbMon1.ForeColor = Color.AntiqueWhite
        tbMon1.BackColor = Color.Black
        tbMon2.Text = "Empty"
        tbMon2.Tag = 0
        tbMon2.ForeColor = Color.AntiqueWhite
        tbMon2.BackColor = Color.Black
        tbMon3.Text = "Empty"
        tbMon3.Tag = 0
        tbMon3.ForeColor = Color.AntiqueWhite
        tbMon3.BackColor = Color.Black
        tbMon4.Text = "Empty"
        tbMon4.Tag = 0
        tbMon4.ForeColor = Color.AntiqueWhite
        tbMon4.BackColor = Color.Black
        tbMon5.Text = "Empty"
        tbMon5.Tag = 0
        tbMon5.ForeColor = Color.AntiqueWhite
        tbMon5.BackColor = Color.Black
        tbMon6.Text = "Empty"
        tbMon6.Tag = 0
        tbMon6.ForeColor = Color.AntiqueWhite
        tbMon6.BackColor = Color.Black

        tbMonm1.Text = "Empty"
        tbMonm1.ForeColor = Color.AntiqueWhite
        tbMonm1.BackColor = Color.Black
        tbMonm2.Text = "Empty"
        tbMonm2.ForeColor = Color.AntiqueWhite
        tbMonm2.BackColor = Color.Black
        tbMonm3.Text = "Empty"
        tbMonm3.ForeColor = Color.AntiqueWhite
        tbMonm3.BackColor = Color.Black
        tbMonm4.Text = "Empty"
        tbMonm4.ForeColor = Color.AntiqueWhite
        tbMonm4.BackColor = Color.Black
        tbMonm5.Text = "Empty"
        tbMonm5.ForeColor = Color.AntiqueWhite
        tbMonm5.BackColor = Color.Black
        tbMonm6.Text = "Empty"
        tbMonm6.ForeColor = Color.AntiqueWhite
        tbMonm6.BackColor = Color.Black

        cbI1.Checked = False
        cbI1.Enabled = False
        cbI2.Checked = False
        cbI2.Enabled = False
        cbI3.Checked = False
        cbI3.Enabled = False
        cbI4.Checked = False
        cbI4.Enabled = False
        cbI5.Checked = False
        cbI5.Enabled = False
        cbI6.Checked = False
        cbI6.Enabled = False


    End Sub

    Private Sub GetDayColours(ByVal iDay As Integer, ByVal iSaw As Long)
        Dim iSlot As Integer
        Dim iMon1 As Color
        Dim dispText As String
        Dim sSQL As String
        Dim colourRS As ADODB.Recordset
        Dim day1field As Object
        ' loadin blocks a nested call while the slots are being filled, and such a call returns
        ' doing nothing; the flag is cleared at the end even when the query fails, because that
        ' failure is caught.
        If loadin = False Then
            loadin = True
            ClearAll()

            colourRS = New ADODB.Recordset
            ' Saw and day are numbers placed straight into the SQL; the left join keeps plan rows
            ' whose colour has no s3COLOURS match, and those come back with a null cCOLOR.
            sSQL = "SELECT s3CUTPLAN.*, s3COLOURS.* FROM s3CUTPLAN LEFT OUTER JOIN s3COLOURS ON s3CUTPLAN.COLOUR = s3COLOURS.SYSID WHERE SAWNO=" & iSaw.ToString & " AND " & _
             "DAYOFWEEK =" & iDay.ToString & " ORDER BY SLOTNO"
            Try
                colourRS.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                While Not colourRS.EOF
                    iDay = colourRS.Fields("DAYOFWEEK").Value
                    iSlot = colourRS.Fields("SLOTNO").Value
                    ' A null cCOLOR shows the slot as black "Empty"; otherwise the stored integer
                    ' is read as a packed ARGB colour.
                    If colourRS.Fields("cCOLOR").Value Is DBNull.Value Then
                        iMon1 = Color.Black
                        dispText = "Empty"
                    Else
                        iMon1 = Color.FromArgb(colourRS.Fields("cCOLOR").Value)
                        dispText = colourRS.Fields("cDESCRIPTION").Value
                    End If

                    ' SLOTNO picks which of the six slot controls to fill by name, searching
                    ' nested containers; Find matches names ignoring case, so "tbMonM" finds
                    ' tbMonm. A slot number with no matching control makes the (0) index throw,
                    ' which the Catch swallows, skipping the remaining rows and the total.
                    day1field = pMain.Controls.Find("tbMon" & iSlot.ToString, True)(0)

                    day1field.Text = dispText
                    ' The colour id kept in Tag is what getColours later puts into its SYSID
                    ' filter.
                    day1field.tag = colourRS.Fields("COLOUR").Value.ToString

                    day1field.BackColor = iMon1
                    frmMachineProcessList.brightnessCheck(day1field)
                    day1field = pMain.Controls.Find("tbMon" & iSlot.ToString & "Perc", True)(0)
                    day1field.Text = colourRS.Fields("PARTCAP").Value.ToString
                    day1field = pMain.Controls.Find("tbMonM" & iSlot.ToString, True)(0)
                    day1field.Text = dispText
                    day1field.BackColor = iMon1
                    frmMachineProcessList.brightnessCheck(day1field)
                    ' Each planned slot gets its include box enabled and ticked, so by default
                    ' every planned colour is in the filter.
                    day1field = pMain.Controls.Find("cbI" & iSlot.ToString, True)(0)

                    day1field.Enabled = True
                    day1field.checked = True

                    colourRS.MoveNext()

                End While
                ' Val reads blank or non-numeric text as 0, so e.g. slots of 40, 35 and four
                ' blanks total 75.
                tbPlanTot.Text = CStr(CInt(Val(tbMon1Perc.Text)) + CInt(Val(tbMon2Perc.Text)) + CInt(Val(tbMon3Perc.Text)) + CInt(Val(tbMon4Perc.Text)) + CInt(Val(tbMon5Perc.Text)) + CInt(Val(tbMon6Perc.Text)))
            Catch ex As Exception
                'whatever, best just ignore it...
            End Try

            ' Closes only if Open succeeded.
            If (colourRS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then colourRS.Close()
            loadin = False
        End If
    End Sub
    Private Sub RefreshList()
        ' Nothing loads until a plan saw is selected; the id text is converted to the Long
        ' parameter, so it must be numeric, and cbDay index 0 maps to DAYOFWEEK 1.
        If HiddenPlanForSawList.Text <> "" Then
            Call GetDayColours(cbDay.SelectedIndex + 1, HiddenPlanForSawList.Text)
        End If
    End Sub

    Private Sub cbDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDay.SelectedIndexChanged
        RefreshList()
        RefreshCutList()
    End Sub

    ''' <summary>
    ''' Fills two parallel lists, descriptions in cbMatType and SYSIDs in cbMatSys, at the same
    ''' indexes. On an empty table MoveFirst fails and the Catch leaves both lists empty, so no
    ''' material is selected.
    ''' </summary>
    Private Sub RefreshMatList()

        Dim sSQL As String = "SELECT * FROM s3MATERIALTYPE"
        Dim sqlRs As New ADODB.Recordset
        cbMatType.Items.Clear()
        cbMatSys.Items.Clear()
        Try
            sqlRs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            sqlRs.MoveFirst()
            While Not sqlRs.EOF
                cbMatType.Items.Add(sqlRs.Fields("sDESCRIPTION").Value.ToString)
                cbMatSys.Items.Add(sqlRs.Fields("SYSID").Value.ToString)
                sqlRs.MoveNext()
            End While
        Catch ex As Exception

        End Try
        If (sqlRs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then sqlRs.Close()
        ' Selecting the first material moves cbMatSys through cbMatType's handler, and that change
        ' runs RefreshCutList.
        If cbMatType.Items.Count > 0 Then cbMatType.SelectedIndex = 0
    End Sub

    Private Sub cbMatType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMatType.SelectedIndexChanged
        ' cbMatSys mirrors cbMatType by index, turning the shown description into its SYSID.
        cbMatSys.SelectedIndex = cbMatType.SelectedIndex
    End Sub

    Private Sub cbMatSys_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMatSys.SelectedIndexChanged
        RefreshCutList()
    End Sub

    Private Function ReturnWeeks() As Integer

        ' Adds the extra weeks in cbWeeks to the WEEKSTOPULL setting from row 1 of s3GBDBVARS;
        ' e.g. a setting of 4 with cbWeeks at 2 returns 6. If cbWeeks is not a number the Catch
        ' leaves just the setting. The query is outside any Try, so its failure reaches the
        ' caller, and no row gives 0.
        Dim retVal As Integer
        Dim command1 As New Data.OleDb.OleDbCommand
        command1.Connection = myDad.myOleConnection
        command1.CommandText = "SELECT WEEKSTOPULL FROM s3GBDBVARS WHERE iROW=1"
        retVal = CInt(command1.ExecuteScalar)
        Try
            lblDefWeeks.Text = retVal
        Catch ex As Exception

        End Try
        Try
            retVal = retVal + CInt(cbWeeks.Text)
        Catch ex As Exception

        End Try
        Return retVal
    End Function

    Private Function getColours() As String
        ' Only when cbKBB reads KITCHEN are the ticked slots OR'ed into one group; any other
        ' choice gives (1=1), which matches every row. With slots 1 and 3 ticked holding ids 12
        ' and 40 the result is ( (s3COLOURS.SYSID=12) OR  (s3COLOURS.SYSID=40)); with none ticked
        ' it is ().
        Dim val As String = ""
        If cbKBB.Text = "KITCHEN" Then
            val = "("
            If cbI1.Checked Then
                ' The text is still just "(" until the first ticked slot, so only later slots get
                ' an OR in front.
                If val = "(" Then
                Else
                    val = val & " OR "
                End If

                val = val & " (s3COLOURS.SYSID=" & tbMon1.Tag.ToString & ")"
            End If

            If cbI2.Checked Then
                If val = "(" Then
                Else
                    val = val & " OR "
                End If

                val = val & " (s3COLOURS.SYSID=" & tbMon2.Tag.ToString & ")"
            End If
            If cbI3.Checked Then
                If val = "(" Then
                Else
                    val = val & " OR "
                End If
                val = val & " (s3COLOURS.SYSID=" & tbMon3.Tag.ToString & ")"
            End If
            If cbI4.Checked Then
                If val = "(" Then
                Else
                    val = val & " OR "
                End If
                val = val & " (s3COLOURS.SYSID=" & tbMon4.Tag.ToString & ")"
            End If
            If cbI5.Checked Then
                If val = "(" Then
                Else
                    val = val & " OR "
                End If
                val = val & " (s3COLOURS.SYSID=" & tbMon5.Tag.ToString & ")"
            End If
            If cbI6.Checked Then
                If val = "(" Then
                Else
                    val = val & " OR "
                End If
                val = val & " (s3COLOURS.SYSID=" & tbMon6.Tag.ToString & ")"
            End If
            val = val & ")"
        Else
            val = "(1=1)"
        End If

        Return val
    End Function

    Private Function getMaterialType() As String
        Dim val As String = cbMatSys.Text
        ' cbMatSys holds the SYSID of the material picked in cbMatType, and its text goes into the
        ' test unquoted.
        Return "((s3MATERIALTYPE.SYSID)=" & val & ")"
    End Function

    Private Function getKBBType() As String
        ' The second KBB picker's text is returned as it is, with no SQL wrapping.
        Return cbKBB2.Text
    End Function

End Class
