' Drives a weekly cut-plan screen. The user picks a machine group, then a machine, and sees that
' machine's Monday to Friday slots with their colours, part capacities and percentages, next to a
' ranked colour list. FormStart fills the groups, then the group's machines, then the selected
' machine's slots, in that order, because each step reads the hidden list the step before it
' positioned. Hidden list controls bound to the same DataTable as a visible combo keep record ids
' and flags in step with the combo's index. The shared fields GlobGroupName, GlobGroupNumber, cnt,
' CurrentTb, loadin and bErr carry state between the handlers.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList
Imports System.Windows.Forms
Imports System.Data

Partial Public Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each cleanup step sits in its own swallowing Try, so a failure clearing the parent's flag
    ''' still lets the user-screen record be deleted.
    ''' </summary>
    Private Sub frmDispAddRoute_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bProdPlan = False
        Catch
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Handles Load. It sets loadin to True, and FormStart clears it once groups, machines and
    ''' slots are loaded.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
        loadin = True
    End Sub

    ''' <summary>
    ''' Order matters: popGroupMenu sets bErr and the hidden group id, the machine refresh needs
    ''' that id, and LoadSlots needs the machine id the refresh selected.
    ''' </summary>
    Public Sub FormStart()
        popGroupMenu()
        If bErr = False Then
            batchRefreshMachinesLoad()
            LoadSlots(Convert.ToInt64(hiddenCutCapPlanList.Text))
            LoadWeeksToPull()
            ' PerformClick runs the button's Click handlers as if the user had clicked.
            btCalcParts.PerformClick()
            btEqRank.PerformClick()
            loadin = False
            Me.txtgroupcap.Enabled = False
        Else
            ' With no machine groups, the screen is abandoned by disposing the parent's currently
            ' selected tab page.
            mymum.xtcMain.SelectedTabPage.Dispose()
        End If
    End Sub
    'Group
    Public Sub popGroupMenu()
        Me.groupcombo.Properties.Items.Clear()
        Me.groupcombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        ' The same query is read twice: the ADODB recordset fills the visible combo, and the OleDb
        ' DataTable feeds the hidden lists. The combo's indexes line up with the table's rows only
        ' because both reads use the same ORDER BY.
        Dim myrs As New ADODB.Recordset
        Dim cmdline As String = ""

        cmdline = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP" & _
                 "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "
        myrs.Open(cmdline, myDad.myConnection, 1, -1)

        Dim oDataAdap As New OleDb.OleDbDataAdapter(cmdline, myDad.myOleConnection)
        Dim oDatatab As New DataTable("Groups")
        oDataAdap.Fill(oDatatab)
        ' Both hidden lists are bound to one DataTable, so in the same BindingContext they share a
        ' position. Moving hiddengroupidlist also moves hiddengroupdefault.
        hiddengroupidlist.DataSource = oDatatab
        hiddengroupidlist.DisplayMember = "sSYSMACHINEGROUPS"

        hiddengroupdefault.DataSource = oDatatab
        hiddengroupdefault.DisplayMember = "sDEFAULTGROUP"

        If myrs.RecordCount > 0 Then
            myrs.MoveFirst()
            Do While myrs.EOF = False
                Me.groupcombo.Properties.Items.Add(myrs("Machine Group").Value)
                myrs.MoveNext()
            Loop
        Else
            ' bErr is only ever set here, and stops both the default-group search below and the
            ' rest of FormStart.
            bErr = True
        End If
        myrs.Close()

        If bErr = False Then
            Dim CJ As Int16

            ' Each SelectedIndex change fires GroupCombo_EditValueChanged, which syncs the hidden
            ' lists so hiddengroupdefault.Text reflects that row. The handler also overwrites
            ' GlobGroupName and GlobGroupNumber, so if no row is marked default they end up on the
            ' last group.
            For CJ = 0 To CShort(groupcombo.Properties.Items.Count - 1)
                groupcombo.SelectedIndex = CJ

                If Me.hiddengroupdefault.Text = "True" Then
                    GlobGroupName = groupcombo.Text
                    GlobGroupNumber = Me.hiddengroupidlist.Text
                    Exit For
                End If
            Next
            ' Setting bGroups1 after the loop means that, while it is not yet True, the loop's
            ' index changes do not reload machines for every group.
            bGroups1 = True
            groupcombo.Text = GlobGroupName


            Dim cmdex As New OleDb.OleDbCommand
            Dim cmdText As String = "select sCAPACITYTOTAL from agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
            ' OleDb binds '?' placeholders by position, not by name, so the order of AddWithValue
            ' calls must match the order of '?' in the text.
            cmdex.Parameters.AddWithValue("@groupid", GlobGroupNumber.ToString)
            Dim rc As Integer
            cmdex.Connection = myDad.myOleConnection
            cmdex.CommandText = cmdText
            Try
                ' If no row matches, ExecuteScalar returns Nothing and CInt gives 0. A DBNull
                ' capacity throws and is caught, which clears the text.
                rc = CInt(cmdex.ExecuteScalar)
                txtgroupcap.Text = rc.ToString
            Catch ex As Exception
                txtgroupcap.Text = ""
            End Try
        Else
            cMsgBoxOK("Ok", "Please setup machine groups first in machine management before using this screen.", "Information", False, False)
        End If

    End Sub
    Private Sub GroupCombo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles groupcombo.EditValueChanged
        ' This keeps the hidden id list, and with it the default flag, on the same row as the
        ' visible combo before the globals are read from it.
        Me.hiddengroupidlist.SelectedIndex = groupcombo.SelectedIndex
        GlobGroupName = groupcombo.Text
        GlobGroupNumber = Me.hiddengroupidlist.Text
        If bGroups1 = True Then
            batchRefreshMachinesLoad()
        End If

        Dim cmdex As New OleDb.OleDbCommand
        Dim cmdText As String = "select sCAPACITYTOTAL from agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
        cmdex.Parameters.AddWithValue("@groupid", GlobGroupNumber.ToString)
        Dim rc As Integer
        cmdex.Connection = myDad.myOleConnection
        cmdex.CommandText = cmdText
        Try
            rc = CInt(cmdex.ExecuteScalar)
            txtgroupcap.Text = rc.ToString
        Catch ex As Exception
            txtgroupcap.Text = ""
        End Try
        updateGroupCapacity()

        ' Writes the current tbWeekCap text back as the week capacity of the machine in
        ' hiddenCutCapPlanList. This runs on every group change, including the ones popGroupMenu
        ' triggers.
        Dim cmdex1 As New OleDb.OleDbCommand
        Dim cmdText1 As String = "update agmachines set sweekcapacity = ? where sSYSmachines = ?"
        cmdex1.Parameters.AddWithValue("@weekcap", tbWeekCap.Text)
        cmdex1.Parameters.AddWithValue("@machine", Me.hiddenCutCapPlanList.Text)
        Dim rc1 As Integer
        cmdex1.Connection = myDad.myOleConnection
        cmdex1.CommandText = cmdText1
        Try
            ' ExecuteScalar on an UPDATE returns no value, so rc1 holds 0. Any database error is
            ' swallowed.
            rc1 = CInt(cmdex1.ExecuteScalar)
        Catch ex As Exception
        End Try


    End Sub
    '' End group select
    Public Sub batchRefreshMachinesLoad()
        Me.cutCapPlanDropDown.Properties.Items.Clear()
        Me.cutCapPlanDropDown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Dim myrs As New ADODB.Recordset
        Dim cmdline As String = ""
        ' Single quotes are doubled because the id is concatenated into the SQL literal below.
        Dim groupId As String = Replace(Me.hiddengroupidlist.Text, "'", "''")

        cmdline = "SELECT sSYSMACHINES, sMNAME, sCAPACITY FROM agMACHINES where sGROUPID ='" & groupId & "'  ORDER BY sMNAME asc"
        myrs.Open(cmdline, myDad.myConnection, 1, -1)

        Dim oDataAdap As New OleDb.OleDbDataAdapter(cmdline, myDad.myOleConnection)
        Dim oDatatab As New DataTable("Machines")
        oDataAdap.Fill(oDatatab)
        ' The id list and the sCAPACITY list share one DataTable, so selecting a machine's index
        ' positions both.
        Me.hiddenCutCapPlanList.DataSource = oDatatab
        Me.hiddenCutCapPlanList.DisplayMember = "sSYSMACHINES"

        Me.hiddenCheckList.DataSource = oDatatab
        Me.hiddenCheckList.DisplayMember = "sCAPACITY"


        If myrs.RecordCount > 0 Then
            myrs.MoveFirst()
            Do While myrs.EOF = False
                Me.cutCapPlanDropDown.Properties.Items.Add(myrs("sMNAME").Value)
                myrs.MoveNext()
            Loop
        End If

        ' cnt must be current before the index change below, because the selection handler divides
        ' by it.
        Checkcount()

        ' Setting the index fires cutCapPlanDropDown_SelectedIndexChanged when the index changes,
        ' which loads the first machine's capacity and slots.
        cutCapPlanDropDown.SelectedIndex = 0
    End Sub
    'Check machine is on scheduling or not
    Public Sub Checkcount()
        ' Counts the group's machines that take part in capacity scheduling. It filters on
        ' GlobGroupNumber, not on the hidden list, so the two must agree.
        Dim cntline As String = "SELECT COUNT (sSYSMACHINES) FROM agMACHINES  where sCAPACITY = 1 and sGROUPID = ?"
        Dim cmdex As New OleDb.OleDbCommand
        cmdex.CommandText = cntline
        cmdex.Parameters.AddWithValue("@groupid", GlobGroupNumber.ToString)
        cmdex.Connection = myDad.myOleConnection
        cnt = CLng(cmdex.ExecuteScalar.ToString())
    End Sub

    Private Sub cutCapPlanDropDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cutCapPlanDropDown.SelectedIndexChanged
        ' Moves both hidden machine lists, id and sCAPACITY flag, to the chosen machine.
        Me.hiddenCutCapPlanList.SelectedIndex = Me.cutCapPlanDropDown.SelectedIndex

        Dim cmdex As New OleDb.OleDbCommand
        Dim cmdText As String = "select sWEEKCAPACITY from agMACHINES where sSYSMACHINES = ?"
        cmdex.Parameters.AddWithValue("@machine", hiddenCutCapPlanList.Text)
        Dim rc As Integer
        cmdex.Connection = myDad.myOleConnection
        cmdex.CommandText = cmdText
        ' On a null or failed read, tbWeekCap keeps its previous text.
        Try
            rc = CInt(cmdex.ExecuteScalar)
            tbWeekCap.Text = rc.ToString
        Catch ex As Exception
        End Try
        ' A scheduled machine gets an equal share of the daily capacity, truncated by Int. For
        ' example, 1000 across cnt 3 gives 333 per weekday. An unscheduled machine gets 0. A
        ' non-numeric tbDailyCap throws here, since no Try surrounds it.
        If CBool(Me.hiddenCheckList.Text) = True Then
            Me.tbMonCap.Text = Int(CInt(Me.tbDailyCap.Text) / cnt).ToString
            Me.tbTueCap.Text = Int(CInt(Me.tbDailyCap.Text) / cnt).ToString
            Me.tbWedCap.Text = Int(CInt(Me.tbDailyCap.Text) / cnt).ToString
            Me.tbThuCap.Text = Int(CInt(Me.tbDailyCap.Text) / cnt).ToString
            Me.tbFriCap.Text = Int(CInt(Me.tbDailyCap.Text) / cnt).ToString
        ElseIf CBool(Me.hiddenCheckList.Text) = False Then
            Me.tbMonCap.Text = "0"
            Me.tbTueCap.Text = "0"
            Me.tbWedCap.Text = "0"
            Me.tbThuCap.Text = "0"
            Me.tbFriCap.Text = "0"
        End If
        LoadSlots(CLng(hiddenCutCapPlanList.Text))
    End Sub
    Private Sub GetItems()
        ' The colour picker is rebuilt on every open, so edits to s3COLOURS show without reloading
        ' the screen. Columns are name, SYSID, then the ARGB integer.
        tbSelect.Items.Clear()


        Dim myrs As New ADODB.Recordset
        Dim cmdline As String

        cmdline = "SELECT * FROM s3COLOURS"
        myrs.Open(cmdline, myDad.myConnection, 1, -1)
        Dim lvItem As ListViewItem
        Try
            ' If the colour table is empty, MoveFirst fails and control lands in the Catch, which
            ' shows the error box.
            myrs.MoveFirst()
            Do While myrs.EOF = False
                lvItem = New ListViewItem(myrs.Fields("cNAME").Value.ToString)
                lvItem.SubItems.Add(myrs.Fields("SYSID").Value.ToString)
                lvItem.SubItems.Add(myrs.Fields("cCOLOR").Value.ToString)
                lvItem.BackColor = Color.FromArgb(CInt(myrs.Fields("cCOLOR").Value))
                brightnessCheck(lvItem)
                tbSelect.Items.Add(lvItem)
                myrs.MoveNext()
                lvItem.BackColor.ToArgb()
            Loop
        Catch ex As Exception
            cMsgBox("Ok", "Call IT", "Error in Getclick Module X01x11123", "System Error", False, False)
        End Try
        myrs.Close()
    End Sub
    Private Sub RankColors()
        Dim Total As Integer

        lvColorRank.Items.Clear()


        Dim myrs As New ADODB.Recordset
        Dim cmdline As String

        ' The recordset opens a stored procedure by name and expects SYSID, cNAME, RANK, cCOLOR
        ' and COLLINK columns.
        cmdline = "s3SPRANKCOLORS"
        myrs.Open(cmdline, myDad.myConnection, 1, -1)
        Dim lvItem As ListViewItem

        Try

            If Not myrs.EOF Then
                myrs.MoveFirst()
                Do While myrs.EOF = False
                    lvItem = New ListViewItem(myrs.Fields("SYSID").Value.ToString)
                    lvItem.SubItems.Add(myrs.Fields("cNAME").Value.ToString)
                    lvItem.SubItems.Add(myrs.Fields("RANK").Value.ToString)
                    lvItem.SubItems.Add(myrs.Fields("cCOLOR").Value.ToString)


                    ' Rows with a COLLINK value are shown black on yellow instead of in their own
                    ' colour.
                    If myrs.Fields("COLLINK").Value Is DBNull.Value = True Then
                        lvItem.BackColor = Color.FromArgb(CInt(myrs.Fields("cCOLOR").Value))
                        brightnessCheck(lvItem)
                    Else
                        lvItem.BackColor = Color.Black
                        lvItem.ForeColor = Color.Yellow
                    End If

                    lvColorRank.Items.Add(lvItem)
                    myrs.MoveNext()
                    lvItem.BackColor.ToArgb()
                Loop

                ' The raw ranks become percentages of their sum. For example, ranks 1 and 3 total
                ' 4 and display as 25.00 and 75.00. If the total is 0, the raw ranks are left as
                ' they are.
                Total = 0
                For Each lvItem In lvColorRank.Items
                    Total = Total + Val(lvItem.SubItems(2).Text)
                Next

                If Total <> 0 Then
                    For Each lvItem In lvColorRank.Items
                        lvItem.SubItems(2).Text = Format(((100 / Total) * Val(lvItem.SubItems(2).Text)), "0.00")
                    Next
                End If

            End If

        Catch ex As Exception
            cMsgBox("Ok", "Call IT", "Error in RankColours Module X01x1324523", "System Error", False, False)

        End Try
        myrs.Close()
    End Sub
    Private Sub popBox(ByVal MyBox As TextBox)
        ' The picker is moved to the slot's Top and Left so it opens over the slot that was
        ' double-clicked.
        tbSelect.Top = MyBox.Top
        tbSelect.Left = MyBox.Left
        GetItems()
        tbSelect.Visible = True
    End Sub
    Private Sub ClearBox(ByVal MyBox As TextBox)
        ' Black with the text "Empty" and no Tag is the same look LoadSlots gives a slot whose
        ' colour has no match.
        MyBox.BackColor = Color.Black
        brightnessCheck(MyBox)
        MyBox.Tag = Nothing
        MyBox.Text = "Empty"
    End Sub
    Private Sub GetDblclick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFri6.DoubleClick, tbThu6.DoubleClick, tbWed6.DoubleClick, tbFri3.DoubleClick, tbThu3.DoubleClick, tbTue6.DoubleClick, tbWed3.DoubleClick, tbFri5.DoubleClick, tbThu5.DoubleClick, tbTue3.DoubleClick, tbWed5.DoubleClick, tbFri2.DoubleClick, tbMon6.DoubleClick, tbThu2.DoubleClick, tbTue5.DoubleClick, tbWed2.DoubleClick, tbFri4.DoubleClick, tbMon3.DoubleClick, tbThu4.DoubleClick, tbTue2.DoubleClick, tbWed4.DoubleClick, tbFri1.DoubleClick, tbMon5.DoubleClick, tbThu1.DoubleClick, tbTue4.DoubleClick, tbWed1.DoubleClick, tbMon2.DoubleClick, tbTue1.DoubleClick, tbMon4.DoubleClick, tbMon1.DoubleClick
        ' CurrentTb tells tbSelect_SelectedIndexChanged which slot to fill.
        CurrentTb = sender
        popBox(sender)
        EnablePercBox(sender)
    End Sub
    Private Sub GetMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbFri6.MouseDown, tbThu6.MouseDown, tbWed6.MouseDown, tbFri3.MouseDown, tbThu3.MouseDown, tbTue6.MouseDown, tbWed3.MouseDown, tbFri5.MouseDown, tbThu5.MouseDown, tbTue3.MouseDown, tbWed5.MouseDown, tbFri2.MouseDown, tbMon6.MouseDown, tbThu2.MouseDown, tbTue5.MouseDown, tbWed2.MouseDown, tbFri4.MouseDown, tbMon3.MouseDown, tbThu4.MouseDown, tbTue2.MouseDown, tbWed4.MouseDown, tbFri1.MouseDown, tbMon5.MouseDown, tbThu1.MouseDown, tbTue4.MouseDown, tbWed1.MouseDown, tbMon2.MouseDown, tbTue1.MouseDown, tbMon4.MouseDown, tbMon1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CurrentTb = sender
            ClearBox(sender)
            DisEnablePercBox(sender)
            ' Mid from character 3 for 4 characters strips the "tb" prefix. For example, "tbWed2"
            ' gives "Wed2".
            KillSlot(Trim(Mid(sender.name, 3, 4)))

            ' Removing a slot changes the colour counts, so the ranking is recomputed straight
            ' away.
            RankColors()
        End If
    End Sub
    Private Sub tbSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSelect.SelectedIndexChanged
        ' SelectedIndexChanged also fires when the selection is cleared, so an empty selection is
        ' ignored.
        If tbSelect.SelectedItems.Count = 0 Then Exit Sub
        CurrentTb.Text = tbSelect.SelectedItems(0).SubItems(0).Text
        ' The slot's Tag holds the colour SYSID, the same key LoadSlots stores from
        ' s3CUTPLAN.COLOUR.
        CurrentTb.Tag = tbSelect.SelectedItems(0).SubItems(1).Text
        CurrentTb.BackColor = Color.FromArgb(CInt(tbSelect.SelectedItems(0).SubItems(2).Text))
        brightnessCheck(CurrentTb)
        tbSelect.Visible = False
    End Sub
    Private Sub btEqRank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEqRank.Click
        RankColors()
    End Sub
    Private Sub lvColorRank_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles lvColorRank.GiveFeedback
    End Sub
    Private Sub lvColorRank_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvColorRank.ItemDrag
        ' Only the first selected item is dragged. Its index is kept in myHighLight.
        Dim current As ListViewItem = lvColorRank.SelectedItems(0)
        myHighLight = lvColorRank.SelectedItems(0).Index
        ' The format string is the key a drop handler must ask the DataObject for in order to get
        ' the item back.
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", current), System.Windows.Forms.DragDropEffects.Move)
    End Sub
    Private Sub LoadSlots(ByVal iSaw As Long)
        ' loadin stays True while the controls are filled. It is set False after the Try, so it is
        ' cleared even when loading fails.
        loadin = True
        ClearAll()
        Dim iday As Integer
        Dim ipos As Integer
        Dim scolor As Color
        Dim sdesc As String
        Dim snameday As String
        Dim cmdline As String
        Dim myrs As New ADODB.Recordset
        ' iSaw is a Long, so concatenating it yields only digits. The LEFT JOIN keeps slots whose
        ' colour has no s3COLOURS row, and for those cCOLOR is null.
        cmdline = "SELECT s3CUTPLAN.*, s3COLOURS.* FROM s3CUTPLAN LEFT OUTER JOIN s3COLOURS ON s3CUTPLAN.COLOUR = s3COLOURS.SYSID WHERE SAWNO=" & iSaw.ToString
        Try
            myrs.Open(cmdline, myDad.myConnection, , )
            Do Until myrs.EOF
                iday = myrs.Fields("DAYOFWEEK").Value
                ipos = myrs.Fields("SLOTNO").Value
                ' A null colour from the join shows the slot as black "Empty".
                If myrs.Fields("cCOLOR").Value Is DBNull.Value Then
                    scolor = Color.Black
                    sdesc = "Empty"
                Else
                    scolor = Color.FromArgb(myrs.Fields("cCOLOR").Value)
                    sdesc = myrs.Fields("cDESCRIPTION").Value
                End If

                snameday = ""
                ' Days 1 to 5 map to Mon to Fri. Any other value leaves the day name blank, so the
                ' control lookups below find nothing and the row is skipped.
                If iday = 1 Then snameday = "Mon"
                If iday = 2 Then snameday = "Tue"
                If iday = 3 Then snameday = "Wed"
                If iday = 4 Then snameday = "Thu"
                If iday = 5 Then snameday = "Fri"
                Try
                    Dim MyTB As TextBox
                    ' Slot controls are found by name. For example, DAYOFWEEK 3 and SLOTNO 2 give
                    ' "tbWed2", "tbWed2Cap" and "tbWed2Perc". If the name is missing, Find returns
                    ' an empty array, the (0) index throws, and the Catch skips that control.
                    MyTB = Me.pMain.Controls.Find("tb" & snameday & ipos.ToString, True)(0)
                    MyTB.Text = sdesc
                    MyTB.BackColor = scolor
                    MyTB.Tag = myrs.Fields("COLOUR").Value
                    brightnessCheck(MyTB)
                Catch ex As Exception

                End Try

                Try
                    Dim MyTB As TextBox
                    MyTB = Me.pMain.Controls.Find("tb" & snameday & ipos.ToString & "Cap", True)(0)
                    MyTB.Text = myrs.Fields("PARTCAP").Value.ToString
                Catch ex As Exception

                End Try

                Try
                    Dim MyTB As TextBox
                    MyTB = Me.pMain.Controls.Find("tb" & snameday & ipos.ToString & "Perc", True)(0)
                    MyTB.Text = myrs.Fields("PARTCAPPERC").Value.ToString
                    ' A percentage box is enabled only for slots that have a saved row.
                    MyTB.Enabled = True
                Catch ex As Exception

                End Try

                myrs.MoveNext()
            Loop
        Catch ex As Exception
        Finally
            ' State 0 is ADO's closed state, so only an opened recordset is closed.
            If myrs.State <> 0 Then myrs.Close()
        End Try
        loadin = False
    End Sub
End Class
