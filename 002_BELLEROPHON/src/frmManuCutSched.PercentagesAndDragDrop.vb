' Keeps the schedule form's per-day slot percentages, slot capacities and drag-and-drop slot
' assignments consistent, and saves each change. The Monday, Tuesday and Wednesday percentage
' handlers total their day's six boxes and show the excess or shortfall against 100%. They turn
' the edited box's percentage into a share of that day's capacity, then call SaveSlot with a
' day-and-slot key cut from the control name and the id kept in the slot box's Tag. Dropping a
' list item on a slot box sets that Tag. The calculate button fills the day capacities that the
' percentage handlers read. The key filter reruns a day's handler when Enter is pressed.
Imports BELLEROPHON
Imports ADODB
Imports EVNOTEC.Helper
Imports System.Math
Imports DevExpress.XtraScheduler
Imports EVNOTEC.XtraForm
Imports EVNOTEC.frmCapacitySlot.frmCapacityPerDepartmentXdepartment

Partial Public Class frmManuCutSched
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared by the six Monday percentage boxes. An empty box is set to 0 so that CInt has
    ''' something to read. Setting Text raises TextChanged again, so the handler runs once more,
    ''' nested, with "0". Any failure, such as non-numeric text or an empty capacity box, lands in
    ''' the empty Catch, and nothing after it is updated or saved.
    ''' </summary>
    Private Sub tbMon1Perc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles tbMon1Perc.TextChanged, tbMon2Perc.TextChanged, tbMon3Perc.TextChanged, tbMon4Perc.TextChanged, tbMon5Perc.TextChanged, tbMon6Perc.TextChanged
        Try
            If sender.text = "" Then
                sender.text = 0
                sender.SelectAll()
            End If
            Dim myPercSum As Integer
            ' For example, 30+30+20+10+5+0 = 95 gives "Capacity not at Maximum by 5%". Exactly 100
            ' clears the message.
            myPercSum = CInt(tbMon1Perc.Text) + CInt(tbMon2Perc.Text) + CInt(tbMon3Perc.Text) + CInt(tbMon4Perc.Text) + CInt(tbMon5Perc.Text) + CInt(tbMon6Perc.Text)

            Select Case myPercSum
                Case Is > 100
                    tbMonError.Text = "Capacity Exceeded by " & (myPercSum - 100).ToString & "%"
                Case Is < 100
                    tbMonError.Text = "Capacity not at Maximum by " & (100 - myPercSum).ToString & "%"
                Case Else
                    tbMonError.Text = ""
            End Select
            Dim myMonID As Long
            Dim myToSave As String = sender.name

            Select Case myToSave
                ' Only the box that raised the event is recalculated. With tbMonCap = 333 and 25%,
                ' 333/100*25 = 83.25, and Int cuts it to 83. The slot id comes from the matching
                ' slot box's Tag, which the drop handler sets. A sender that matches no case
                ' leaves the id at 0.
                Case "tbMon1Perc"
                    'perc change within same slot
                    tbMon1Cap.Text = Int(((CInt(tbMonCap.Text) / 100) * CInt(tbMon1Perc.Text))).ToString
                    myMonID = tbMon1.Tag
                Case "tbMon2Perc"
                    tbMon2Cap.Text = Int(((CInt(tbMonCap.Text) / 100) * CInt(tbMon2Perc.Text))).ToString
                    myMonID = tbMon2.Tag
                Case "tbMon3Perc"
                    tbMon3Cap.Text = Int(((CInt(tbMonCap.Text) / 100) * CInt(tbMon3Perc.Text))).ToString
                    myMonID = tbMon3.Tag
                Case "tbMon4Perc"
                    tbMon4Cap.Text = Int(((CInt(tbMonCap.Text) / 100) * CInt(tbMon4Perc.Text))).ToString
                    myMonID = tbMon4.Tag
                Case "tbMon5Perc"
                    tbMon5Cap.Text = Int(((CInt(tbMonCap.Text) / 100) * CInt(tbMon5Perc.Text))).ToString
                    myMonID = tbMon5.Tag
                Case "tbMon6Perc"
                    tbMon6Cap.Text = Int(((CInt(tbMonCap.Text) / 100) * CInt(tbMon6Perc.Text))).ToString
                    myMonID = tbMon6.Tag
            End Select

            ' Mid takes characters 3 to 6 of the name, so "tbMon1Perc" gives "Mon1". This is the
            ' same key that the drop handler builds from "tbMon1", so both paths save the same
            ' slot.
            SaveSlot(Trim(Mid(sender.name, 3, 4)), myMonID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the Monday handler, applied to the six Tuesday boxes, tbTueCap and tbTueError.
    ''' "tbTue4Perc" saves under key "Tue4".
    ''' </summary>
    Private Sub tbTue1Perc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles tbTue1Perc.TextChanged, tbTue2Perc.TextChanged, tbTue3Perc.TextChanged, tbTue4Perc.TextChanged, tbTue5Perc.TextChanged, tbTue6Perc.TextChanged
        Try
            If sender.text = "" Then
                sender.text = 0
                sender.SelectAll()
            End If
            Dim myPercSum As Integer
            myPercSum = CInt(tbTue1Perc.Text) + CInt(tbTue2Perc.Text) + CInt(tbTue3Perc.Text) + CInt(tbTue4Perc.Text) + CInt(tbTue5Perc.Text) + CInt(tbTue6Perc.Text)

            Select Case myPercSum
                Case Is > 100
                    tbTueError.Text = "Capacity Exceeded by " & (myPercSum - 100).ToString & "%"
                Case Is < 100
                    tbTueError.Text = "Capacity not at Maximum by " & (100 - myPercSum).ToString & "%"
                Case Else
                    tbTueError.Text = ""
            End Select
            Dim myTueID As Long
            Dim myToSave As String = sender.name

            Select Case myToSave
                Case "tbTue1Perc"
                    'perc change within same slot
                    tbTue1Cap.Text = Int(((CInt(tbTueCap.Text) / 100) * CInt(tbTue1Perc.Text))).ToString
                    myTueID = tbTue1.Tag
                Case "tbTue2Perc"
                    tbTue2Cap.Text = Int(((CInt(tbTueCap.Text) / 100) * CInt(tbTue2Perc.Text))).ToString
                    myTueID = tbTue2.Tag
                Case "tbTue3Perc"
                    tbTue3Cap.Text = Int(((CInt(tbTueCap.Text) / 100) * CInt(tbTue3Perc.Text))).ToString
                    myTueID = tbTue3.Tag
                Case "tbTue4Perc"
                    tbTue4Cap.Text = Int(((CInt(tbTueCap.Text) / 100) * CInt(tbTue4Perc.Text))).ToString
                    myTueID = tbTue4.Tag
                Case "tbTue5Perc"
                    tbTue5Cap.Text = Int(((CInt(tbTueCap.Text) / 100) * CInt(tbTue5Perc.Text))).ToString
                    myTueID = tbTue5.Tag
                Case "tbTue6Perc"
                    tbTue6Cap.Text = Int(((CInt(tbTueCap.Text) / 100) * CInt(tbTue6Perc.Text))).ToString
                    myTueID = tbTue6.Tag

            End Select

            SaveSlot(Trim(Mid(sender.name, 3, 4)), myTueID)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same steps as the Monday handler, applied to the six Wednesday boxes, tbWedCap and
    ''' tbWedError. "tbWed2Perc" saves under key "Wed2".
    ''' </summary>
    Private Sub tbWed1Perc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles tbWed1Perc.TextChanged, tbWed2Perc.TextChanged, tbWed3Perc.TextChanged, tbWed4Perc.TextChanged, tbWed5Perc.TextChanged, tbWed6Perc.TextChanged
        Try
            If sender.text = "" Then
                sender.text = 0
                sender.SelectAll()
            End If
            Dim myPercSum As Integer
            myPercSum = CInt(tbWed1Perc.Text) + CInt(tbWed2Perc.Text) + CInt(tbWed3Perc.Text) + CInt(tbWed4Perc.Text) + CInt(tbWed5Perc.Text) + CInt(tbWed6Perc.Text)

            Select Case myPercSum
                Case Is > 100
                    tbWedError.Text = "Capacity Exceeded by " & (myPercSum - 100).ToString & "%"
                Case Is < 100
                    tbWedError.Text = "Capacity not at Maximum by " & (100 - myPercSum).ToString & "%"
                Case Else
                    tbWedError.Text = ""
            End Select
            Dim myWedID As Long
            Dim myToSave As String = sender.name


            Select Case myToSave
                Case "tbWed1Perc"
                    'perc change within same slot
                    tbWed1Cap.Text = Int(((CInt(tbWedCap.Text) / 100) * CInt(tbWed1Perc.Text))).ToString
                    myWedID = tbWed1.Tag
                Case "tbWed2Perc"
                    tbWed2Cap.Text = Int(((CInt(tbWedCap.Text) / 100) * CInt(tbWed2Perc.Text))).ToString
                    myWedID = tbWed2.Tag
                Case "tbWed3Perc"
                    tbWed3Cap.Text = Int(((CInt(tbWedCap.Text) / 100) * CInt(tbWed3Perc.Text))).ToString
                    myWedID = tbWed3.Tag
                Case "tbWed4Perc"
                    tbWed4Cap.Text = Int(((CInt(tbWedCap.Text) / 100) * CInt(tbWed4Perc.Text))).ToString
                    myWedID = tbWed4.Tag
                Case "tbWed5Perc"
                    tbWed5Cap.Text = Int(((CInt(tbWedCap.Text) / 100) * CInt(tbWed5Perc.Text))).ToString
                    myWedID = tbWed5.Tag
                Case "tbWed6Perc"
                    tbWed6Cap.Text = Int(((CInt(tbWedCap.Text) / 100) * CInt(tbWed6Perc.Text))).ToString
                    myWedID = tbWed6.Tag

            End Select

            SaveSlot(Trim(Mid(sender.name, 3, 4)), myWedID)

        Catch ex As Exception

        End Try
    End Sub


#Region "DragDrop Block"


    ''' <summary>
    ''' Allows a Move only when the drag carries data in the format named
    ''' "System.Windows.Forms.ListViewItem()". Any other data is refused. An empty target box is
    ''' given "0" so that it always holds text.
    ''' </summary>
    Private Sub tbMon1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbFri6.DragEnter, tbThu6.DragEnter, tbWed6.DragEnter, tbFri3.DragEnter, tbThu3.DragEnter, tbTue6.DragEnter, tbWed3.DragEnter, tbFri5.DragEnter, tbThu5.DragEnter, tbTue3.DragEnter, tbWed5.DragEnter, tbFri2.DragEnter, tbMon6.DragEnter, tbThu2.DragEnter, tbTue5.DragEnter, tbWed2.DragEnter, tbFri4.DragEnter, tbMon3.DragEnter, tbThu4.DragEnter, tbTue2.DragEnter, tbWed4.DragEnter, tbFri1.DragEnter, tbMon5.DragEnter, tbThu1.DragEnter, tbTue4.DragEnter, tbWed1.DragEnter, tbMon2.DragEnter, tbTue1.DragEnter, tbMon4.DragEnter, tbMon1.DragEnter
        If (e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()")) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
        If sender.text = "" Then
            sender.text = 0
        End If
    End Sub
    Private Sub tbMon1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbFri6.DragDrop, tbThu6.DragDrop, tbWed6.DragDrop, tbFri3.DragDrop, tbThu3.DragDrop, tbTue6.DragDrop, tbWed3.DragDrop, tbFri5.DragDrop, tbThu5.DragDrop, tbTue3.DragDrop, tbWed5.DragDrop, tbFri2.DragDrop, tbMon6.DragDrop, tbThu2.DragDrop, tbTue5.DragDrop, tbWed2.DragDrop, tbFri4.DragDrop, tbMon3.DragDrop, tbThu4.DragDrop, tbTue2.DragDrop, tbWed4.DragDrop, tbFri1.DragDrop, tbMon5.DragDrop, tbThu1.DragDrop, tbTue4.DragDrop, tbWed1.DragDrop, tbMon2.DragDrop, tbTue1.DragDrop, tbMon4.DragDrop, tbMon1.DragDrop

        ' The dragged row's sub-items are used by position. Sub-item 0 becomes the box Tag, which
        ' is the id saved with the slot. Sub-item 1 becomes the shown text. Sub-item 3 is parsed
        ' as an ARGB integer for the background. The target is stored in the form-level CurrentTb
        ' field.
        Dim item As ListViewItem = CType(e.Data.GetData("System.Windows.Forms.ListViewItem()"), ListViewItem)
        CurrentTb = CType(sender, TextBox)
        CurrentTb.Text = item.SubItems(1).Text
        CurrentTb.Tag = item.SubItems(0).Text
        CurrentTb.BackColor = Color.FromArgb(CInt(item.SubItems(3).Text))

        ' brightnessCheck runs after BackColor is set, because it is passed the box with its new
        ' color. SaveSlot reads sender.tag, which only holds the new id because of the assignment
        ' above. RankColors is called last, after the slot is saved.
        brightnessCheck(CurrentTb)
        EnablePercBox(sender)
        SaveSlot(Trim(Mid(sender.name, 3, 4)), sender.tag)
        RankColors()

    End Sub

#End Region
    ''' <summary>
    ''' The stored query s3SPAVGPARTS runs before the Try, so a failure there is not caught by this
    ''' handler's message box. The result is shown in tbAvParts and read back from it.
    ''' </summary>
    Private Sub btGetMonCap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCalcParts.Click

        Dim mycmd As New System.Data.OleDb.OleDbCommand
        mycmd.Connection = myDad.myOleConnection
        mycmd.CommandText = "s3SPAVGPARTS"
        tbAvParts.Text = mycmd.ExecuteScalar.ToString
        Try
            ' Daily capacity is average parts times weekly capacity, divided by 5 working days.
            ' Each day then gets the daily value divided by cnt. For example, with 12 parts and 40
            ' weekly gives 480/5 = 96, and cnt = 3 gives 32 for every day. A daily value with
            ' decimals is rounded by CInt before the division. A day value with decimals is
            ' rounded again by CInt in the percentage handlers.
            tbDailyCap.Text = ((CInt(tbAvParts.Text) * CInt(tbWeekCap.Text)) / 5).ToString
            tbMonCap.Text = ((CInt(tbDailyCap.Text) / cnt)).ToString
            tbTueCap.Text = ((CInt(tbDailyCap.Text) / cnt)).ToString
            tbWedCap.Text = ((CInt(tbDailyCap.Text) / cnt)).ToString
            tbThuCap.Text = ((CInt(tbDailyCap.Text) / cnt)).ToString
            tbFriCap.Text = ((CInt(tbDailyCap.Text) / cnt)).ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Filters typing in the capacity, percentage and weeks boxes. A key that is neither a digit
    ''' nor Backspace is discarded, and the box turns LightCoral and stays that color.
    ''' </summary>
    Private Sub tbMon1Perc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbWeekCap.KeyPress, tbFriCap.KeyPress, tbThuCap.KeyPress, tbWedCap.KeyPress, tbTueCap.KeyPress, tbMonCap.KeyPress, tbFri6Perc.KeyPress, tbFri5Perc.KeyPress, tbThu6Perc.KeyPress, tbThu5Perc.KeyPress, tbWed6Perc.KeyPress, tbWed5Perc.KeyPress, tbFri4Perc.KeyPress, tbTue6Perc.KeyPress, tbThu4Perc.KeyPress, tbTue5Perc.KeyPress, tbWed4Perc.KeyPress, tbFri3Perc.KeyPress, tbMon6Perc.KeyPress, tbThu3Perc.KeyPress, tbTue4Perc.KeyPress, tbWed3Perc.KeyPress, tbFri2Perc.KeyPress, tbMon5Perc.KeyPress, tbThu2Perc.KeyPress, tbTue3Perc.KeyPress, tbWed2Perc.KeyPress, tbMon4Perc.KeyPress, tbTue2Perc.KeyPress, tbFri1Perc.KeyPress, tbMon3Perc.KeyPress, tbThu1Perc.KeyPress, tbWed1Perc.KeyPress, tbMon2Perc.KeyPress, tbTue1Perc.KeyPress, tbMon1Perc.KeyPress, tbWeeksToPull.KeyPress

        If IsNumeric(e.KeyChar) = False And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
            sender.backcolor = Color.LightCoral
            ' Enter is one of the discarded keys. It reruns the handler for whichever day prefix
            ' appears in the box name, because InStr returns a nonzero position for a match.
            ' tbWeekCap and tbWeeksToPull match no prefix, so Enter only recolors them. A day
            ' capacity box such as tbMonCap matches no case in that handler, so no slot capacity
            ' is recalculated.
            If e.KeyChar = ControlChars.Cr Then
                If InStr(sender.name, "tbMon") Then
                    tbMon1Perc_TextChanged(sender, e)
                End If
                If InStr(sender.name, "tbTue") Then

                    tbTue1Perc_TextChanged(sender, e)
                End If
                If InStr(sender.name, "tbWed") Then
                    tbWed1Perc_TextChanged(sender, e)
                End If
                If InStr(sender.name, "tbThu") Then
                    tbThu1Perc_TextChanged(sender, e)
                End If
                If InStr(sender.name, "tbFri") Then
                    tbFri1Perc_TextChanged(sender, e)
                End If
                ' Honeydew is set only after Enter. That marks the box as applied, whatever the
                ' handler did.
                sender.backcolor = Color.Honeydew
            End If
        End If

    End Sub


End Class
