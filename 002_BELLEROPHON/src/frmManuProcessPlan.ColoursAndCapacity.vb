' Loads the available colours into a grid and paints grid rows with their stored colours. It also
' keeps weekly and daily capacity figures for machines and machine groups in step with the
' database. Weekly capacity is read from a settings row or from the selected machine, saved back
' to that machine and summed into its group's total. It is then spread over the working days and
' divided by cnt into each day box. Hidden lists are kept parallel by index to the visible group
' and machine drop-downs, so their Text supplies the ids used as query parameters.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors.Controls
Partial Public Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills gcColours with every colour flagged available, sorted by name, with cCODE and cNAME
    ''' aliased as Code and Colour for display. SYSID, cCOLOR and cNAME stay in the table but are
    ''' hidden, and cCOLOR is still read by the RowStyle handler to tint each row.
    ''' </summary>
    Private Sub PopColours()

        Dim cmd As OleDb.OleDbDataAdapter
        Dim dTable As DataTable
        Dim _SQL1 As String

        ' The availability flag is compared as the text 'True', not as a boolean.
        _SQL1 = "SELECT SYSID, cCOLOR ,cCODE AS Code,cNAME,cNAME AS Colour FROM s3COLOURS WHERE cAVAILABLE='True' ORDER BY cNAME"
        cmd = New OleDb.OleDbDataAdapter(_SQL1, myDad.myOleConnection)
        dTable = New DataTable("Colours")
        cmd.Fill(dTable)
        gcColours.DataSource = dTable
        gvColours.Columns("SYSID").Visible = False
        gvColours.Columns("cCOLOR").Visible = False
        gvColours.Columns("cNAME").Visible = False
        gvColours.Columns("Colour").Width = 115

    End Sub
    Private Sub btnRankCols_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRankCols.Click
        RankColors()
    End Sub

    Private Sub tbDailyCap_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles tbDailyCap.ButtonClick
        CalcParts()
    End Sub
    ''' <summary>
    ''' Puts the scalar result of s3SPAVGPARTS into tbAvParts, then derives daily capacity as
    ''' average parts times weekly capacity over the number of working days.
    ''' </summary>
    Private Sub CalcParts()
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        Dim iDays As Short

        cmd.CommandText = "s3SPAVGPARTS"
        tbAvParts.Text = cmd.ExecuteScalar.ToString
        iDays = 0



        Try
            ' Working days are five plus one each for Saturday and Sunday when shown. Example:
            ' average parts 4, weekly capacity 30, Saturday shown and Sunday not gives 4*30/6 = 20
            ' per day; with cnt = 2 each day box shows 10.
            If bShowSat = True Then iDays = iDays + 1
            If bShowSun = True Then iDays = iDays + 1
            ' CInt throws on blank or non-numeric text here. The empty Catch then leaves this box
            ' and all later boxes holding their previous values.
            tbDailyCap.Text = Format(CInt(tbAvParts.Text) * CInt(tbWeekCap.Text) / (5 + iDays), "0")
            tbMonCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
            tbTueCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
            tbWedCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
            tbThuCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
            tbFriCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
            If bShowSat = True Then tbSatCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
            If bShowSun = True Then tbSunCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub tbDailyCap_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDailyCap.EditValueChanged

    End Sub

    Private Sub gvColRank_DragObjectStart(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.DragObjectStartEventArgs) Handles gvColRank.DragObjectStart

    End Sub

    Private Sub gvColours_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvColours.MouseDown



    End Sub
    Private Sub gvColours_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvColours.MouseUp


    End Sub
    ''' <summary>
    ''' Handles row styling for both the colour list and the rank grid. sender is late-bound, so
    ''' GetRowCellValue works for either view. cCOLOR holds an ARGB integer. Text is black on light
    ''' backgrounds (brightness above 0.5) and white on dark ones. For example, navy (0,0,128) has
    ''' brightness about 0.25 and so gets white text.
    ''' </summary>
    Private Sub gvColRank_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvColRank.RowStyle, gvColours.RowStyle

        Dim _col As Color

        Dim _Forcol As Color


        _col = Color.White
        _Forcol = Color.Black


        ' If the row has no cCOLOR value or it cannot be converted, the exception is swallowed and
        ' the row keeps white background with black text.
        Try
            _col = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "cCOLOR"))
            If _col.GetBrightness > 0.5 Then
                _Forcol = Color.Black
            Else
                _Forcol = Color.White
            End If

        Catch ex As Exception

        End Try
        e.Appearance.BackColor = _col
        e.Appearance.ForeColor = _Forcol


    End Sub

    ''' <summary>
    ''' Row 1 of s3GBDBVARS holds the weeks-to-pull setting, and row 3 uses the same WEEKSTOPULL
    ''' column to hold the default weekly capacity. Each read has its own Try, so a failure on one
    ''' still lets the other load.
    ''' </summary>
    Private Sub LoadWeeksToPull()
        Dim _SQL1 As String
        Dim cmd As New OleDb.OleDbCommand

        _SQL1 = "SELECT WEEKSTOPULL FROM s3GBDBVARS WHERE iROW=1"
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = _SQL1
        Try
            tbWeeksToPull.Text = cmd.ExecuteScalar.ToString
        Catch ex As Exception
        End Try
        _SQL1 = "SELECT WEEKSTOPULL FROM s3GBDBVARS WHERE iROW=3"
        cmd.CommandText = _SQL1
        Try
            tbWeekCap.Text = cmd.ExecuteScalar.ToString
        Catch ex As Exception
        End Try



    End Sub
    ''' <summary>
    ''' Saves the weekly capacity both to settings row 3 and to the machine currently selected
    ''' through hiddenCutCapPlanList. It then recomputes the group total and the day boxes through
    ''' updateGroupCapacity.
    ''' </summary>
    Private Sub tbWeekCap_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles tbWeekCap.ButtonClick
        Dim _SQL1 As String
        Dim cmd As New OleDb.OleDbCommand
        Dim retVal1 As Integer
        ' A blank box is stored as 0 rather than as an empty string.
        If Trim(tbWeekCap.Text) = "" Then tbWeekCap.Text = "0"
        _SQL1 = "UPDATE s3GBDBVARS SET WEEKSTOPULL=? WHERE iROW=3"
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = _SQL1
        cmd.Parameters.AddWithValue("?", tbWeekCap.Text)
        Try
            cmd.ExecuteScalar()
        Catch ex As Exception

        End Try
        _SQL1 = "update agmachines set sweekcapacity = ? where sSYSmachines = ?"

        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = _SQL1
        ' OleDb parameters are positional, so the first command's parameter must be cleared before
        ' reuse. Otherwise the new values would bind after the stale one.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", tbWeekCap.Text)
        cmd.Parameters.AddWithValue("?", hiddenCutCapPlanList.Text)
        Try
            retVal1 = cmd.ExecuteScalar()
        Catch ex As Exception
        End Try
        updateGroupCapacity()
    End Sub

    Private Sub tbWeekCap_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbWeekCap.EditValueChanged

    End Sub
    ''' <summary>
    ''' Sums weekly capacity over the machines in GlobGroupNumber that are flagged sCapacity 'true'
    ''' and stores the sum as the group's sCAPACITYTOTAL. It then refreshes txtgroupcap and
    ''' recalculates the daily and per-day capacity boxes.
    ''' </summary>
    Private Sub updateGroupCapacity()
        Dim _SQL1 As String
        Dim cmd As New OleDb.OleDbCommand
        Dim cmd2 As OleDbCommand
        Dim retVal As Integer
        _SQL1 = "select sum (sweekcapacity) from agMachines where sgroupid = ?"
        _SQL1 = _SQL1 & " and sCapacity = 'true'"
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = _SQL1
        cmd.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
        ' When the group has no counted machines, SUM returns null and the conversion fails.
        ' retVal then stays 0, so 0 is written as the group total.
        Try
            retVal = cmd.ExecuteScalar
        Catch ex As Exception
        End Try
        cmd2 = New OleDbCommand
        _SQL1 = "UPDATE agMACHINEGROUPS "
        _SQL1 = _SQL1 & "   SET sCAPACITYTOTAL = ?"
        _SQL1 = _SQL1 & " where sSYSMACHINEGROUPS = ?"
        cmd2.Connection = myDad.myOleConnection
        cmd2.CommandText = _SQL1
        cmd2.Parameters.AddWithValue("?", retVal.ToString)
        cmd2.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
        Try
            cmd2.ExecuteScalar()
        Catch ex As Exception
        End Try
        UpdateGroupCapDisplay()
        Dim iDays As Short
        iDays = 0
        If bShowSat = True Then iDays = iDays + 1
        If bShowSun = True Then iDays = iDays + 1
        ' Val turns blank or non-numeric text into 0 instead of throwing. This lets this
        ' recalculation run without a Try, unlike CalcParts.
        tbDailyCap.Text = Format(CInt(Val(tbAvParts.Text)) * CInt(Val(tbWeekCap.Text)) / (5 + iDays), "0")
        tbMonCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
        tbTueCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
        tbWedCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
        tbThuCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
        tbFriCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
        If bShowSat = True Then tbSatCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")
        If bShowSun = True Then tbSunCap.Text = Format((CInt(tbDailyCap.Text) / cnt), "0")


    End Sub

    ''' <summary>
    ''' Changes the global weeks-to-pull setting only after the user confirms; cMsgBox returns 1 for
    ''' Yes. The inner Catch rethrows so that any database failure reaches the outer handler, which
    ''' shows a single error message.
    ''' </summary>
    Private Sub tbWeeksToPull_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles tbWeeksToPull.ButtonClick
        Dim _SQL1 As String
        Dim cmd As New OleDb.OleDbCommand
        If s3GBCode.cMsgBox("Yes", "No", ("Warning! This will affect the Process List screen functionality and other areas of the system. Are you sure you want to do this?"), "Please Confirm", False, False) = 1 Then

            Try
                If Trim(tbWeeksToPull.Text) = "" Then tbWeeksToPull.Text = "0"
                _SQL1 = "UPDATE s3GBDBVARS SET WEEKSTOPULL=? WHERE iROW=1"
                cmd.Connection = myDad.myOleConnection
                cmd.CommandText = _SQL1
                cmd.Parameters.AddWithValue("?", tbWeeksToPull.Text)
                Try
                    cmd.ExecuteScalar()
                Catch ex As Exception
                    Throw
                End Try
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error updating the value.", "Error", False, False)
            End Try
        End If

    End Sub

    Private Sub tbWeeksToPull_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWeeksToPull.EditValueChanged

    End Sub
    Private Sub clbDays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbDays.Click

    End Sub

    ''' <summary>
    ''' Ticking or unticking a day re-lays out the day panels.
    ''' </summary>
    Private Sub clbDays_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles clbDays.ItemCheck
        ResizeDayPanels()
    End Sub

    Private Sub clbDays_ItemChecking(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckingEventArgs) Handles clbDays.ItemChecking

    End Sub

    Private Sub clbDays_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clbDays.SelectedIndexChanged

    End Sub

    'Groups stuff
    Private Sub groupcombo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles groupcombo.EditValueChanged
        ' hiddengroupidlist is kept at the same index as groupcombo, so its Text gives the id of
        ' the chosen group. That id is stored in GlobGroupNumber for all later group queries.
        hiddengroupidlist.SelectedIndex = groupcombo.SelectedIndex
        GlobGroupName = groupcombo.Text
        GlobGroupNumber = hiddengroupidlist.Text
        ' The machine list is reloaded only when bGroups1 is set.
        If bGroups1 Then
            batchRefreshMachinesLoad()
        Else
        End If
        Dim cmd As OleDbCommand
        Dim iGroupCap As Integer
        Dim cmd2 As OleDbCommand
        Dim _SQL1 As String
        cmd = New OleDbCommand
        _SQL1 = "select sCAPACITYTOTAL from agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = _SQL1
        cmd.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
        Try
            iGroupCap = cmd.ExecuteScalar
            txtgroupcap.Text = iGroupCap.ToString
        Catch ex As Exception
            txtgroupcap.Text = ""
        End Try
        ' Recomputes and redisplays the group total, replacing the value just read into
        ' txtgroupcap.
        updateGroupCapacity()
        cmd2 = New OleDbCommand
        ' Writes the current weekly capacity to the selected machine. This write happens after the
        ' group total has been recomputed.
        _SQL1 = "update agmachines set sweekcapacity = ? where sSYSmachines = ?"
        Dim retVal1 As Integer
        cmd2.Connection = myDad.myOleConnection
        cmd2.CommandText = _SQL1
        cmd2.Parameters.AddWithValue("?", tbWeekCap.Text)
        cmd2.Parameters.AddWithValue("?", hiddenCutCapPlanList.Text)
        Try
            retVal1 = cmd2.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub groupcombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles groupcombo.SelectedIndexChanged
        UpdateGroupCapDisplay()
    End Sub
    ''' <summary>
    ''' Shows the stored capacity total for GlobGroupNumber. The box is left blank when there is no
    ''' row or the value cannot be converted to an integer.
    ''' </summary>
    Private Sub UpdateGroupCapDisplay()
        Dim cmd As OleDbCommand
        Dim _SQL1 As String
        cmd = New OleDbCommand
        Dim iGroupCap As Integer
        _SQL1 = "select sCAPACITYTOTAL from agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = _SQL1
        cmd.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
        Try
            iGroupCap = cmd.ExecuteScalar
            txtgroupcap.Text = iGroupCap.ToString
        Catch ex As Exception
            txtgroupcap.Text = ""
        End Try
    End Sub

    Private Sub cutCapPlanDropDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cutCapPlanDropDown.SelectedIndexChanged


        RefreshMachineSlots()
    End Sub
    ''' <summary>
    ''' Syncs hiddenCutCapPlanList to the chosen machine and loads that machine's weekly capacity.
    ''' It then either spreads capacity over Monday to Friday or zeroes every day, and reloads the
    ''' slots.
    ''' </summary>
    Private Sub RefreshMachineSlots()

        Dim cmd As OleDbCommand
        Dim iCapForMac As Integer
        Dim _SQL1 As String

        hiddenCutCapPlanList.SelectedIndex = cutCapPlanDropDown.SelectedIndex
        cmd = New OleDbCommand
        _SQL1 = "select sWEEKCAPACITY from agMACHINES where sSYSMACHINES = ?"
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = _SQL1
        cmd.Parameters.AddWithValue("?", hiddenCutCapPlanList.Text)
        ' If the lookup fails, tbWeekCap keeps whatever value it had before.
        Try
            iCapForMac = cmd.ExecuteScalar
            tbWeekCap.Text = iCapForMac.ToString

        Catch ex As Exception
        End Try
        ' Option Strict Off lets the list's text be compared with a Boolean directly.
        If hiddenCheckList.Text = True Then
            tbDailyCap.Text = Format(CInt(Val(tbAvParts.Text)) * CInt(Val(tbWeekCap.Text)) / (5 + If(bShowSat, 1, 0) + If(bShowSun, 1, 0)), "0")
            ' Int truncates rather than rounds: a daily capacity of 25 with cnt = 2 gives 12.5 and
            ' shows 12. Only Monday to Friday are filled on this branch.
            tbMonCap.Text = Int(CInt(tbDailyCap.Text) / cnt).ToString
            tbTueCap.Text = Int(CInt(tbDailyCap.Text) / cnt).ToString
            tbWedCap.Text = Int(CInt(tbDailyCap.Text) / cnt).ToString
            tbThuCap.Text = Int(CInt(tbDailyCap.Text) / cnt).ToString
            tbFriCap.Text = Int(CInt(tbDailyCap.Text) / cnt).ToString
        ElseIf hiddenCheckList.Text = False Then
            tbMonCap.Text = "0"
            tbTueCap.Text = "0"
            tbWedCap.Text = "0"
            tbThuCap.Text = "0"
            tbFriCap.Text = "0"
            tbSatCap.Text = "0"
            tbSunCap.Text = "0"
        End If


        ' Day 0 is passed when reloading slots for the whole machine, while btnRemoveSlots passes
        ' a single day.
        LoadSlots(hiddenCutCapPlanList.Text, 0)
    End Sub


    ''' <summary>
    ''' Lets digits and backspace through and suppresses every other key. Enter is also suppressed
    ''' but triggers CalcCapacity for the box that raised the event.
    ''' </summary>
    Private Sub TxtPerc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If IsNumeric(e.KeyChar) = True OrElse e.KeyChar = ControlChars.Back Then
        Else
            ' Cancel the keypress event, the input is invalid.
            e.Handled = True
            If e.KeyChar = ControlChars.Cr Then
                CalcCapacity(sender)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes a pair of slots for one day. The button's Tag has the form "Day|n". For "Wed|6",
    ''' iPos is 4, intSlot1 is 6, intSlot is 5 and the day is 3, so slots 5 and 6 of Wednesday are
    ''' deleted from agCUTPLANEXTRASLOTS and s3CUTPLAN.
    ''' </summary>
    Private Sub btnRemoveSlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intDay As Short
        Dim intSlot, intSlot1 As Integer
        Dim strDay, strTagVal, strSlot As String
        Dim iPos As Short



        If s3GBCode.cMsgBox("Yes", "No", ("This will remove the 2 slots from the day for every machine. Are you sure you want to do this?"), ("Please Confirm"), False, False) = 1 Then
            strDay = ""
            strSlot = ""
            intDay = 0
            intSlot = 0
            intSlot1 = 0
            strTagVal = ""
            iPos = 0


            strTagVal = CStr(sender.tag)
            iPos = InStr(strTagVal, "|", CompareMethod.Text)
            If iPos <> 0 Then
                intSlot1 = CInt(Mid(strTagVal, (iPos + 1), Len(strTagVal)))
                ' For slot 1 the lower slot stays 0, so the guard below skips any deletion.
                If intSlot1 <> 0 Then intSlot = intSlot1 - 1
                strDay = Mid(strTagVal, 1, 3)
                ' The matching day's layout position (myMonY etc.) is reset to 0 even when the
                ' guard below then skips the deletion. An unrecognised day prefix leaves intDay at
                ' 0, so nothing is deleted.
                Select Case strDay
                    Case "Mon"
                        intDay = 1
                        myMonY = 0
                    Case "Tue"
                        intDay = 2
                        myTueY = 0
                    Case "Wed"
                        intDay = 3
                        myWedY = 0
                    Case "Thu"
                        intDay = 4
                        myThuY = 0
                    Case "Fri"
                        intDay = 5
                        myFriY = 0
                    Case "Sat"
                        intDay = 6
                        mySatY = 0
                    Case "Sun"
                        intDay = 7
                        mySunY = 0
                End Select
                If intDay <> 0 And intSlot <> 0 And intSlot1 <> 0 Then
                    DeleteData("agCUTPLANEXTRASLOTS", "iDAY=" & intDay.ToString & " AND (iSLOT=" & intSlot.ToString & " OR iSLOT=" & intSlot1.ToString & ")", myDad)
                    DeleteData("s3CUTPLAN", "DAYOFWEEK=" & intDay.ToString & " AND (SLOTNO=" & intSlot.ToString & " OR SLOTNO=" & intSlot1.ToString & ")", myDad)
                    ' Clears every control in the button's container, including the button itself,
                    ' before the day's extra slots and the machine's slots for that day are
                    ' rebuilt.
                    sender.Parent.Controls.Clear()
                    LoadExtraSlots(intDay)
                    LoadSlots(hiddenCutCapPlanList.Text, intDay)
                End If
            End If
        End If
    End Sub

End Class
