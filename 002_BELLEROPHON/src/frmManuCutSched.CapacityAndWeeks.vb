' Keeps a cutting schedule's capacity figures in step with what the user types and with the
' database, over the shared connection `myDad.myOleConnection`. Thursday and Friday each split
' their day capacity across six slots by percentage, report how far the six shares are from 100%
' and save each changed slot. A new weekly machine capacity is written first, then the group total
' is summed and stored, then read back for display, and then the daily and per-day figures are
' recomputed from it. The weeks-to-pull settings are loaded and saved, the `loadin` flag is raised
' during programmatic updates, and every control is wired for hover help.
Partial Public Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all six Thursday percentage boxes. Any exception, such as non-numeric text in any
    ''' of the six boxes, an empty tag or a failed save, is swallowed, and the remaining steps for
    ''' that change are skipped.
    ''' </summary>
    Private Sub tbThu1Perc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles tbThu1Perc.TextChanged, tbThu2Perc.TextChanged, tbThu3Perc.TextChanged, tbThu4Perc.TextChanged, tbThu5Perc.TextChanged, tbThu6Perc.TextChanged
        Try

            Dim thiscode As Long
            ' Writing "0" into the sender raises TextChanged again, so a nested call runs the
            ' whole handler with "0" before this call carries on with the same value.
            If sender.text = "" Then
                sender.text = 0
                sender.SelectAll()
            End If

            ' All six boxes are re-read on every change, so the warning reflects the whole day and
            ' not just the edited slot; a total of exactly 100 clears it.
            Dim total As Integer = CInt(tbThu1Perc.Text) + CInt(tbThu2Perc.Text) + CInt(tbThu3Perc.Text) + _
                                        CInt(tbThu4Perc.Text) + CInt(tbThu5Perc.Text) + CInt(tbThu6Perc.Text)
            Select Case total
                Case Is > 100
                    tbThuError.Text = "Capacity Exceeded by " & (total - 100).ToString & "%"
                Case Is < 100
                    tbThuError.Text = "Capacity not at Maximum by " & (100 - total).ToString & "%"
                Case Else
                    tbThuError.Text = ""
            End Select

            Dim thiscontrol As String

            thiscontrol = sender.name
            Select Case thiscontrol
                Case "tbThu1Perc"
                    ' Slot capacity is the day capacity times the slot's share, floored by `Int`.
                    ' For example, a day capacity of 250 and 30% gives 2.5 × 30 = 75, and 33% of
                    ' 250 gives 82.5, shown as 82.
                    tbThu1Cap.Text = Int((CInt(tbThuCap.Text) / 100) * CInt(tbThu1Perc.Text)).ToString
                    thiscode = tbThu1.Tag
                Case "tbThu2Perc"
                    tbThu2Cap.Text = Int((CInt(tbThuCap.Text) / 100) * CInt(tbThu2Perc.Text)).ToString
                    thiscode = tbThu2.Tag
                Case "tbThu3Perc"
                    tbthu3Cap.Text = Int((CInt(tbThuCap.Text) / 100) * CInt(tbThu3Perc.Text)).ToString
                    thiscode = tbThu3.Tag
                Case "tbThu4Perc"
                    tbThu4Cap.Text = Int((CInt(tbThuCap.Text) / 100) * CInt(tbThu4Perc.Text)).ToString
                    thiscode = tbThu4.Tag
                Case "tbThu5Perc"
                    tbThu5Cap.Text = Int((CInt(tbThuCap.Text) / 100) * CInt(tbThu5Perc.Text)).ToString
                    thiscode = tbThu5.Tag
                Case "tbThu6Perc"
                    tbThu6Cap.Text = Int((CInt(tbThuCap.Text) / 100) * CInt(tbThu6Perc.Text)).ToString
                    thiscode = tbThu6.Tag
            End Select

            ' `Mid(name, 3, 4)` drops the "tb" prefix, so "tbThu3Perc" saves under "Thu3". The
            ' code is the slot's `Tag` converted to `Long`.
            SaveSlot(Trim(Mid(sender.name, 3, 4)), thiscode)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the Thursday handler step for step, using the Friday boxes, `tbFriCap` and
    ''' `tbFriError`.
    ''' </summary>
    Private Sub tbFri1Perc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles tbFri1Perc.TextChanged, tbFri2Perc.TextChanged, tbFri3Perc.TextChanged, tbFri4Perc.TextChanged, tbFri5Perc.TextChanged, tbFri6Perc.TextChanged
        Try

            Dim thiscode As Long
            If sender.text = "" Then
                sender.text = 0
                sender.SelectAll()
            End If

            Dim total As Integer = CInt(tbFri1Perc.Text) + CInt(tbFri2Perc.Text) + CInt(tbFri3Perc.Text) + _
                                        CInt(tbFri4Perc.Text) + CInt(tbFri5Perc.Text) + CInt(tbFri6Perc.Text)
            Select Case total
                Case Is > 100
                    tbFriError.Text = "Capacity Exceeded by " & (total - 100).ToString & "%"
                Case Is < 100
                    tbFriError.Text = "Capacity not at Maximum by " & (100 - total).ToString & "%"
                Case Else
                    tbFriError.Text = ""
            End Select

            Dim thiscontrol As String

            thiscontrol = sender.name
            Select Case thiscontrol
                Case "tbFri1Perc"
                    tbFri1Cap.Text = Int((CInt(tbFriCap.Text) / 100) * CInt(tbFri1Perc.Text)).ToString
                    thiscode = tbFri1.Tag
                Case "tbFri2Perc"
                    tbFri2Cap.Text = Int((CInt(tbFriCap.Text) / 100) * CInt(tbFri2Perc.Text)).ToString
                    thiscode = tbFri2.Tag
                Case "tbFri3Perc"
                    tbFri3Cap.Text = Int((CInt(tbFriCap.Text) / 100) * CInt(tbFri3Perc.Text)).ToString
                    thiscode = tbFri3.Tag
                Case "tbFri4Perc"
                    tbFri4Cap.Text = Int((CInt(tbFriCap.Text) / 100) * CInt(tbFri4Perc.Text)).ToString
                    thiscode = tbFri4.Tag
                Case "tbFri5Perc"
                    tbFri5Cap.Text = Int((CInt(tbFriCap.Text) / 100) * CInt(tbFri5Perc.Text)).ToString
                    thiscode = tbFri5.Tag
                Case "tbFri6Perc"
                    tbFri6Cap.Text = Int((CInt(tbFriCap.Text) / 100) * CInt(tbFri6Perc.Text)).ToString
                    thiscode = tbFri6.Tag
            End Select

            SaveSlot(Trim(Mid(sender.name, 3, 4)), thiscode)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saves `tbWeekCap` as the weekly capacity of the machine whose key is held in
    ''' `hiddenCutCapPlanList`, then rebuilds the group total and the derived daily figures.
    ''' `loadin` is cleared on every exit path, including the early return.
    ''' </summary>
    Private Sub btEqCap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btEqCap.Click
        loadin = True
        Dim SQLCom2 As New OleDb.OleDbCommand
        Dim sql2 As String = "update agmachines set sweekcapacity = ? where sSYSmachines = ?"

        Dim qty As Integer

        SQLCom2.Connection = myDad.myOleConnection
        SQLCom2.CommandText = sql2
        SQLCom2.Parameters.AddWithValue("?", tbWeekCap.Text)
        ' The OleDb placeholders are positional, so the value must be added before the key to
        ' match the two "?" in the SQL.
        SQLCom2.Parameters.AddWithValue("?", hiddenCutCapPlanList.Text)
        Try
            ' An UPDATE returns no scalar, so qty stays 0. Errors are reported and the group
            ' total is not recalculated.
            qty = SQLCom2.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error updating the value.", "Error", False, False)
            loadin = False
            Exit Sub
        End Try

        Try
            updateGroupCapacity()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error updating the value.", "Error", False, False)
        End Try
        loadin = False
    End Sub
    ''' <summary>
    ''' Sums the weekly capacity of the machines in group `GlobGroupNumber` that are flagged
    ''' `sCapacity = 'true'`, stores that sum on the group row, refreshes the header label from the
    ''' stored value and then recomputes the day capacities. Exceptions from the final arithmetic
    ''' are not caught here; `btEqCap_Click` catches them and shows its error message.
    ''' </summary>
    Private Sub updateGroupCapacity()

        Dim sql As String
        Dim SQLCom As New OleDb.OleDbCommand
        Dim SQLCom2 As OleDb.OleDbCommand
        Dim groupcapacity As Integer
        sql = "select sum (sweekcapacity) from agMachines where sgroupid = ?"
        sql = sql & " and sCapacity = 'true'"

        SQLCom.Connection = myDad.myOleConnection
        SQLCom.CommandText = sql
        SQLCom.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
        Try
            ' If no machine matches, the sum is null and the conversion throws. groupcapacity then
            ' stays 0, and 0 is written to the group. Other errors leave the stored total as it is.
            groupcapacity = SQLCom.ExecuteScalar()
        Catch ex As InvalidCastException
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error updating the value.", "Error", False, False)
            Exit Sub
        End Try


        'did calculation, now update it into the SQL machine group table.
        SQLCom2 = New OleDb.OleDbCommand

        ' Errors from this update are ignored, so the display step that follows still reads
        ' whatever total the group row holds.
        sql = "UPDATE agMACHINEGROUPS "
        sql = sql & "   SET sCAPACITYTOTAL = ?"
        sql = sql & " where sSYSMACHINEGROUPS = ?"
        SQLCom2.Connection = myDad.myOleConnection
        SQLCom2.CommandText = sql
        SQLCom2.Parameters.AddWithValue("?", groupcapacity.ToString)
        SQLCom2.Parameters.AddWithValue("?", GlobGroupNumber.ToString)
        Try
            SQLCom2.ExecuteScalar()
        Catch ex As Exception
        End Try

        'call the GroupCapDisplay function to pass the new total to the formheader label
        UpdateGroupCapDisplay()

        ' Daily capacity is average parts times weekly capacity over a five-day week. For example,
        ' 4 parts and 50 per week give 40, while 3 and 7 give 4.2, which the next `CInt` rounds to
        ' 4.
        tbDailyCap.Text = ((CInt(tbAvParts.Text) * CInt(tbWeekCap.Text)) / 5).ToString
        ' Every weekday gets the same share, the daily figure divided by `cnt`. Thursday and
        ' Friday slot capacities only follow this when one of their percentage boxes next changes.
        tbMonCap.Text = (CInt(tbDailyCap.Text) / cnt).ToString

        tbTueCap.Text = (CInt(tbDailyCap.Text) / cnt).ToString
        tbWedCap.Text = (CInt(tbDailyCap.Text) / cnt).ToString
        tbThuCap.Text = (CInt(tbDailyCap.Text) / cnt).ToString
        tbFriCap.Text = (CInt(tbDailyCap.Text) / cnt).ToString
    End Sub
    ''' <summary>
    ''' Reads two rows of the same `WEEKSTOPULL` column. Row 1 is the weeks-to-pull count and row 3
    ''' is the weekly capacity. `loadin` is held true around each assignment.
    ''' </summary>
    Private Sub LoadWeeksToPull()

        loadin = True
        Dim WKCommand As String = "SELECT WEEKSTOPULL FROM s3GBDBVARS WHERE iROW=1"
        Dim SQLComm As New OleDb.OleDbCommand
        SQLComm.Connection = myDad.myOleConnection
        SQLComm.CommandText = WKCommand
        Try
            ' If no row exists, `ExecuteScalar` returns Nothing and `ToString` throws. The error
            ' is swallowed and the box keeps its previous text.
            tbWeeksToPull.Text = SQLComm.ExecuteScalar.ToString
        Catch ex As Exception

        End Try
        loadin = False

        loadin = True

        ' The command object is reused, with only its text changed, since neither query has
        ' parameters.
        WKCommand = "SELECT WEEKSTOPULL FROM s3GBDBVARS WHERE iROW=3"

        SQLComm.CommandText = WKCommand
        Try
            tbWeekCap.Text = SQLComm.ExecuteScalar.ToString
        Catch ex As Exception

        End Try
        loadin = False
    End Sub
    Private Sub tbWeeksToPull_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbWeeksToPull.TextChanged

    End Sub

    ''' <summary>
    ''' Writes the weeks-to-pull box back to row 1 after the user confirms. Row 3 is not touched
    ''' here, and the text is passed as it stands, without any check that it is a number.
    ''' </summary>
    Private Sub btnUpdateWks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateWks.Click
        ' The update runs only when `cMsgBox` returns 1 for the first ("Yes") button.
        If cMsgBox("Yes", "No", "Warning! This will affect the Cutting List screen functionality and other areas of the system. Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then

            Try
                Dim SQL As String = "UPDATE s3GBDBVARS SET WEEKSTOPULL=? WHERE iROW=1"
                Dim SQLComm As New OleDb.OleDbCommand
                SQLComm.Connection = myDad.myOleConnection
                SQLComm.CommandText = SQL
                SQLComm.Parameters.AddWithValue("?", tbWeeksToPull.Text)
                Try
                    ' Errors from the update itself are caught here and passed on, so the outer
                    ' message appears for them as well.
                    SQLComm.ExecuteScalar()
                Catch ex As Exception
                    Throw
                End Try

            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error updating the value.", "Error", False, False)
            End Try
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' The display reads by `GlobGroupNumber` and not by the combo's selection, so it shows the new
    ''' group only if that number already holds it.
    ''' </summary>
    Private Sub groupcombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles groupcombo.SelectedIndexChanged
        UpdateGroupCapDisplay()
    End Sub
    ''' <summary>
    ''' Shows the stored group total, not a fresh sum, so the label changes only after
    ''' `updateGroupCapacity` has written a new value.
    ''' </summary>
    Private Sub UpdateGroupCapDisplay()
        Dim myCommand As New OleDb.OleDbCommand
        Dim sql As String = "select sCAPACITYTOTAL from agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?"

        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = sql
        myCommand.Parameters.AddWithValue("?", GlobGroupNumber.ToString)

        Try
            ' A NULL total throws on conversion and clears the label. No matching row gives
            ' Nothing, which shows as 0.
            Dim GroupCap As Integer = myCommand.ExecuteScalar
            txtgroupcap.Text = GroupCap.ToString
        Catch ex As Exception
            txtgroupcap.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Hover handler for every control. It uses the control's text as the help title, falling back
    ''' to "Help" when the text can't be read or is empty, and keys the help by form name and
    ''' control name.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myhelptext As String

        Try
            myhelptext = sender.text
        Catch
            myhelptext = "Help"
        End Try
        If myhelptext = "" Then myhelptext = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myhelptext, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, so controls nested in panels and group boxes are hooked
    ''' too. Running it a second time would attach a second handler to each control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctl As Control
        For Each ctl In ParentCont.Controls

            If ctl.Controls.Count > 0 Then
                ItterateControls(ctl) 'call itself if it finds children
            End If
            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hover help is wired once, on load, so controls added after this point get no help
        ' handler.
        ItterateControls(Me)
    End Sub


    ''' <summary>
    ''' Picks a contrasting label text colour. The visible effect is the `ForeColor` change, since
    ''' no return value is assigned.
    ''' </summary>
    Function brightnessCheck(ByVal lblObject As Object) As Boolean

        ' Calculates Color Brightness based on the RGB values
        Dim ScreenBrightness, LabelBrightness, brightness As Long
        Dim ScreenBackR, ScreenBackG, ScreenBackB As Short
        Dim LabelBackR, LabelBackG, LabelBackB As Short
        ' Setting `AntiqueWhite` first means the "label" brightness is always that colour's, about
        ' (250×299 + 235×587 + 215×114) / 1000 ≈ 237.
        lblObject.ForeColor = Color.AntiqueWhite
        brightness = 0
        ScreenBackR = lblObject.backcolor.R.ToString
        ScreenBackG = lblObject.backcolor.G.ToString
        ScreenBackB = lblObject.backcolor.B.ToString

        LabelBackR = lblObject.forecolor.R.ToString
        LabelBackG = lblObject.forecolor.G.ToString
        LabelBackB = lblObject.forecolor.B.ToString

        ' Perceived brightness, weighting green most and blue least, on a 0–255 scale. The
        ' channels pass through `ToString` and back into `Short` unchanged.
        ScreenBrightness = ((ScreenBackR * 299) + (ScreenBackG * 587) + (ScreenBackB * 114)) / 1000

        LabelBrightness = ((LabelBackR * 299) + (LabelBackG * 587) + (LabelBackB * 114)) / 1000

        brightness = LabelBrightness - ScreenBrightness

        ' With the label fixed near 237, any back colour brighter than about 112 gets navy text.
        ' For example, white (255) gives −18, so the text is navy, while black (0) gives 237, so
        ' it is antique white.
        If brightness < 125 Then
            lblObject.ForeColor = Color.Navy
        Else
            lblObject.ForeColor = Color.AntiqueWhite
        End If


    End Function

    Private Sub tbMon1Perc_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMon1Perc.TextChanged

    End Sub
End Class
