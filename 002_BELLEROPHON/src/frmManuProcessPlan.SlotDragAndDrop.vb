' Manages the weekly cutting-plan grid on this form, where each day panel holds slot text boxes
' whose names encode day and slot number, with matching "Perc" and "Cap" boxes. Rows dragged from
' a grid view carry a DataRow with cNAME, cCOLOR and SYSID; container handlers show a floating
' preview box while dragging, and slot handlers preview, restore or apply the colour. A drop or a
' context-menu clear rewrites or deletes the matching s3CUTPLAN row for the day, slot and current
' saw in hiddenCutCapPlanList, then reloads that day. Capacity edits recompute a slot's part
' capacity from the day total and percentage and check the day's percentages against 100. Extra
' slots are added two at a time per day, using per-day Y positions and the highest stored extra
' slot number.
Partial Public Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Works out the day and slot from the percentage box's name, warns when the day's percentages
    ''' do not sum to 100, then sets the slot's "Cap" box to that share of the day capacity and
    ''' stores both values on any existing plan row.
    ''' </summary>
    Private Sub CalcCapacity(ByVal myTxtPer As DevExpress.XtraEditors.TextEdit)
        Dim mySYSID As Long = 0
        Dim myDay As Short = 0
        Dim myDayText As String = ""
        Dim myCount As Integer = 0
        Dim mySlot As Integer = 0
        Dim mySawNum As Short = 0
        Dim myCutID As Long = 0
        Dim myPartID As Long = 0
        Dim myTxtPartCapName As String = ""
        Dim myTxtCap As DevExpress.XtraEditors.TextEdit = Nothing
        Dim myTxtPartCap As DevExpress.XtraEditors.TextEdit = Nothing
        Try
            ' An empty box is set to "0" first, so the CInt conversions below and the day total
            ' see a number.
            If myTxtPer.Text = "" Then
                myTxtPer.Text = "0"
                myTxtPer.SelectAll()
            End If

            myCutID = CLng(hiddenCutCapPlanList.Text)
            ' mySawNum is the position of "Perc" in the name, not a saw; the slot is the digits
            ' between position 6 and it, e.g. "tbMon12Perc" has "Perc" at 8, so Mid(name, 6, 2)
            ' gives slot 12.
            mySawNum = CShort(InStr(myTxtPer.Name, "Perc", CompareMethod.Text))
            mySlot = CInt(Mid(myTxtPer.Name, 6, mySawNum - 6))

            ' Each day is tested independently, so the last matching name wins; if none matches,
            ' myDay stays 0, myTxtCap stays Nothing and the later capacity read throws into the
            ' Catch.
            If myTxtPer.Name.Contains("Mon") = True Then
                myDay = CShort(1)
                myDayText = "Mon"
                myTxtCap = tbMonCap
                myTxtPartCapName = "tb" & myDayText & mySlot.ToString & "Cap"
            End If
            If myTxtPer.Name.Contains("Tue") = True Then
                myDay = CShort(2)
                myDayText = "Tue"
                myTxtCap = tbTueCap
                myTxtPartCapName = "tb" & myDayText & mySlot.ToString & "Cap"
            End If
            If myTxtPer.Name.Contains("Wed") = True Then
                myDay = CShort(3)
                myDayText = "Wed"
                myTxtCap = tbWedCap
                myTxtPartCapName = "tb" & myDayText & mySlot.ToString & "Cap"
            End If
            If myTxtPer.Name.Contains("Thu") = True Then
                myDay = CShort(4)
                myDayText = "Thu"
                myTxtCap = tbThuCap
                myTxtPartCapName = "tb" & myDayText & mySlot.ToString & "Cap"
            End If
            If myTxtPer.Name.Contains("Fri") = True Then
                myDay = CShort(5)
                myDayText = "Fri"
                myTxtCap = tbFriCap
                myTxtPartCapName = "tb" & myDayText & mySlot.ToString & "Cap"
            End If
            If myTxtPer.Name.Contains("Sat") = True Then
                myDay = CShort(6)
                myDayText = "Sat"
                myTxtCap = tbSatCap
                myTxtPartCapName = "tb" & myDayText & mySlot.ToString & "Cap"
            End If
            If myTxtPer.Name.Contains("Sun") = True Then
                myDay = CShort(7)
                myDayText = "Sun"
                myTxtCap = tbSunCap
                myTxtPartCapName = "tb" & myDayText & mySlot.ToString & "Cap"
            End If

            ' Exactly 100 shows no message; e.g. a total of 110 reports "Exceeded by 10%" and 85
            ' reports "not at Maximum by 15%", and in both cases the edit is still applied below.
            myCount = GetPercTotalForDay(myDay)
            Select Case myCount
                Case Is > 100
                    s3GBCode.cMsgBoxOK("Ok", "Capacity Exceeded by " & (myCount - 100).ToString & "%", "Information", False, False)
                    myTxtPer.SelectAll()
                Case Is < 100
                    s3GBCode.cMsgBoxOK("Ok", "Capacity not at Maximum by " & (100 - myCount).ToString & "%", "Information", False, False)
                    myTxtPer.SelectAll()
            End Select

            ' Division is floating point before Int truncates, e.g. day capacity 480 and 25% gives
            ' 480 / 100 * 25 = 120, and 33% of 500 gives 165.
            myTxtPartCap = CType(FindObj(myTxtPartCapName), DevExpress.XtraEditors.TextEdit)
            myTxtPartCap.Text = Int(CInt(myTxtCap.Text) / 100 * CInt(myTxtPer.Text)).ToString


            ' Only an existing row for this day, slot and saw is updated; when GetID returns 0 no
            ' row is created, so the new values stay on screen only.
            mySYSID = s3GBCode.GetID("SYSID", "s3CUTPLAN", "DAYOFWEEK=" & myDay.ToString & " AND SLOTNO=" & mySlot.ToString & " AND SAWNO=" & myCutID.ToString, myDad)

            If mySYSID <> 0 Then
                s3GBCode.UpdateData("s3CUTPLAN", "PARTCAP", myTxtPartCap.Text, "SYSID=" & mySYSID.ToString, myDad)
                s3GBCode.UpdateData("s3CUTPLAN", "PARTCAPPERC", myTxtPer.Text, "SYSID=" & mySYSID.ToString, myDad)
            End If
        Catch ex As Exception
            ' Non-numeric text in a capacity or percentage box makes CInt throw, and the message
            ' here is then the only result.
            s3GBCode.cMsgBoxOK("Ok", "Capacity could not be recalculated: " & ex.Message, "Information", False, False)

        End Try
    End Sub

    ''' <summary>
    ''' Sums the Text of every TextEdit tagged "2" found one or two container levels below the day's
    ''' panel; a day outside 1 to 7 leaves myPanel as Nothing.
    ''' </summary>
    Private Function GetPercTotalForDay(ByVal iDay As Short) As Integer
        Dim iTotal As Integer = 0
        Dim myCtrl As Control
        Dim myPanel As DevExpress.XtraEditors.PanelControl = Nothing
        Select Case iDay
            Case 1
                myPanel = pMon
            Case 2
                myPanel = pTue
            Case 3
                myPanel = pWed
            Case 4
                myPanel = pThu
            Case 5
                myPanel = pFri
            Case 6
                myPanel = pSat
            Case 7
                myPanel = pSun
        End Select

        ' Only PanelControl or XtraScrollableControl children are searched, and inside them only
        ' direct TextEdits or TextEdits inside a further PanelControl, so deeper boxes are not
        ' counted.
        For Each myCtrl In myPanel.Controls
            If TypeOf myCtrl Is DevExpress.XtraEditors.PanelControl Or TypeOf myCtrl Is DevExpress.XtraEditors.XtraScrollableControl Then
                For Each myC2 As Control In myCtrl.Controls
                    If TypeOf myC2 Is DevExpress.XtraEditors.PanelControl Then
                        For Each myC3 As Control In myC2.Controls
                            If TypeOf myC3 Is DevExpress.XtraEditors.TextEdit Then
                                ' Tag is Object, so this is a late-bound string comparison; a
                                ' Nothing Tag compares as an empty string and is skipped.
                                If myC3.Tag = "2" Then
                                    iTotal = iTotal + CInt(myC3.Text)
                                End If
                            End If
                        Next
                    Else
                        If TypeOf myC2 Is DevExpress.XtraEditors.TextEdit Then
                            If myC2.Tag = "2" Then
                                iTotal = iTotal + CInt(myC2.Text)
                            End If
                        End If
                    End If
                Next
            End If
        Next
        Return iTotal
    End Function


    ''' <summary>
    ''' Applies the dropped row's colour and name to the slot box, hides the floating preview and
    ''' persists the assignment.
    ''' </summary>
    Private Sub TxtCol_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

        If e.Data.GetDataPresent(GetType(DataRow)) Then
            Dim myRow As DataRow = TryCast(e.Data.GetData(GetType(DataRow)), DataRow)

            ' sender is Object, so these property sets rely on late binding; the stored cCOLOR
            ' integer is turned back into a colour with FromArgb.
            sender.backcolor = Color.FromArgb(CInt(myRow.Item("cCOLOR")))
            sender.text = myRow.Item("cNAME")
            brightnessCheck(sender)
            myDragTextBox.Visible = False

            ' The dragged row's SYSID becomes the COLOUR value written for the slot.
            SaveSlot(CType(sender, DevExpress.XtraEditors.TextEdit), myRow.Item("SYSID").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the s3CUTPLAN row for this box's day, slot and saw with one holding the current
    ''' percentage and capacity from the sibling boxes and the given colour ID.
    ''' </summary>
    Private Sub SaveSlot(ByVal myTxtBox As DevExpress.XtraEditors.TextEdit, ByVal myColID As String)
        Dim mySQL As String = ""
        Dim myCmd As New OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        Dim myDay As Short = 0
        Dim myDayText As String = ""
        Dim myCutID As Long = 0
        Dim mySlot As Integer = 0
        Dim myPartCap As Integer = 0
        Dim myPercCap As Integer = 0

        myCutID = CLng(hiddenCutCapPlanList.Text)

        If myTxtBox.Name.Contains("Mon") = True Then
            myDay = CShort(1)
            myDayText = "Mon"
        End If
        If myTxtBox.Name.Contains("Tue") = True Then
            myDay = CShort(2)
            myDayText = "Tue"
        End If
        If myTxtBox.Name.Contains("Wed") = True Then
            myDay = CShort(3)
            myDayText = "Wed"
        End If
        If myTxtBox.Name.Contains("Thu") = True Then
            myDay = CShort(4)
            myDayText = "Thu"
        End If
        If myTxtBox.Name.Contains("Fri") = True Then
            myDay = CShort(5)
            myDayText = "Fri"
        End If
        If myTxtBox.Name.Contains("Sat") = True Then
            myDay = CShort(6)
            myDayText = "Sat"
        End If
        If myTxtBox.Name.Contains("Sun") = True Then
            myDay = CShort(7)
            myDayText = "Sun"
        End If

        ' The slot is everything from position 6 on, e.g. "tbMon3" gives 3 and "tbTue12" gives 12,
        ' so slot box names carry no suffix.
        mySlot = CInt(Mid(myTxtBox.Name, 6, Len(myTxtBox.Name)))
        Dim myTxt1 As DevExpress.XtraEditors.TextEdit = CType(FindObj("tb" & myDayText & mySlot.ToString & "Perc"), DevExpress.XtraEditors.TextEdit)
        myPercCap = CInt(myTxt1.Text)
        Dim myTxt As DevExpress.XtraEditors.TextEdit = CType(FindObj("tb" & myDayText & mySlot.ToString & "Cap"), DevExpress.XtraEditors.TextEdit)
        myPartCap = CInt(myTxt.Text)

        ' Deleting before inserting keeps a single row per day, slot and saw, whether or not the
        ' slot was filled before.
        mySQL = "DELETE FROM s3CUTPLAN WHERE DAYOFWEEK=" & myDay.ToString & " AND SLOTNO=" & mySlot.ToString & " AND SAWNO =" & myCutID.ToString
        myCmd.CommandText = mySQL
        myCmd.ExecuteScalar()

        mySQL = "INSERT INTO s3CUTPLAN (SYSID,DAYOFWEEK,SLOTNO,PARTCAP,COLOUR,PARTCAPPERC,SAWNO) VALUES ("
        ' The key comes from s3GBCode.GetNewSeed rather than the database; the SQL is built by
        ' concatenation, so myColID goes in as written.
        mySQL = mySQL & s3GBCode.GetNewSeed(myDad).ToString & ","
        mySQL = mySQL & myDay.ToString & ","
        mySQL = mySQL & mySlot.ToString & ","
        mySQL = mySQL & myPartCap.ToString & ","
        mySQL = mySQL & myColID & ","
        mySQL = mySQL & myPercCap.ToString & ","
        mySQL = mySQL & myCutID.ToString & ")"
        myCmd.CommandText = mySQL
        myCmd.ExecuteScalar()

        ' Reloading redraws the whole day from the table, replacing the colours set directly
        ' during the drop.
        LoadSlots(CLng(hiddenCutCapPlanList.Text), myDay)

        ' A drop on Saturday or Sunday sets that day's show flag before CalcParts runs, so the
        ' weekend day is included afterwards.
        If myDay = 6 Or myDay = 7 Then
            If myDay = 6 Then bShowSat = True
            If myDay = 7 Then bShowSun = True
            CalcParts()

        End If


    End Sub

    ''' <summary>
    ''' Accepts only drags carrying a DataRow, shows the floating preview box on the form in that
    ''' row's colour and name, and refuses anything else.
    ''' </summary>
    Private Sub xscAll_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles xscWed.DragEnter, xscTue.DragEnter, xscThu.DragEnter, xscSun.DragEnter, xscSat.DragEnter, xscMon.DragEnter, xscFri.DragEnter, pWedExtra.DragEnter, pTueExtra.DragEnter, pThuExtra.DragEnter, pSunExtra.DragEnter, pSatExtra.DragEnter, pMonExtra.DragEnter, pFriExtra.DragEnter
        If e.Data.GetDataPresent(GetType(DataRow)) Then
            e.Effect = DragDropEffects.Move
            Me.Controls.Add(myDragTextBox)
            myDragTextBox.BringToFront()
            ' DragEventArgs X and Y are screen coordinates; subtracting myDad's Top and Left makes
            ' them relative to it, and the offsets place the preview above and left of the cursor.
            myDragTextBox.Top = (e.Y - 80) - myDad.Top
            myDragTextBox.Left = (e.X - myDragTextBox.Width - 10) - myDad.Left
            myDragTextBox.Visible = True

            Dim myRow As DataRow = TryCast(e.Data.GetData(GetType(DataRow)), DataRow)
            myDragTextBox.BackColor = Color.FromArgb(CInt(myRow.Item("cCOLOR")))
            myDragTextBox.Text = CStr(myRow.Item("cNAME"))
            brightnessCheck(myDragTextBox)
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Hiding on leave stops the preview lingering when the drag moves outside every day container.
    ''' </summary>
    Private Sub xscAll_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles xscWed.DragLeave, xscTue.DragLeave, xscThu.DragLeave, xscSun.DragLeave, xscSat.DragLeave, xscMon.DragLeave, xscFri.DragLeave, pWedExtra.DragLeave, pTueExtra.DragLeave, pThuExtra.DragLeave, pSunExtra.DragLeave, pSatExtra.DragLeave, pMonExtra.DragLeave, pFriExtra.DragLeave
        myDragTextBox.Visible = False
    End Sub

    ''' <summary>
    ''' Only hides the preview; assigning the row to a slot is done by TxtCol_DragDrop on the slot
    ''' box itself.
    ''' </summary>
    Private Sub xscAll_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles xscTue.DragDrop, xscThu.DragDrop, xscWed.DragDrop, xscSun.DragDrop, xscSat.DragDrop, xscFri.DragDrop, xscMon.DragDrop, pWedExtra.DragDrop, pTueExtra.DragDrop, pThuExtra.DragDrop, pSunExtra.DragDrop, pSatExtra.DragDrop, pMonExtra.DragDrop, pFriExtra.DragDrop

        myDragTextBox.Visible = False
    End Sub

    ''' <summary>
    ''' Moves the preview with the cursor using the same offsets as DragEnter, so it stays in one
    ''' place relative to the pointer.
    ''' </summary>
    Private Sub xscAll_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles xscWed.DragOver, xscTue.DragOver, xscThu.DragOver, xscSun.DragOver, xscSat.DragOver, xscMon.DragOver, xscFri.DragOver, pWedExtra.DragOver, pTueExtra.DragOver, pThuExtra.DragOver, pSunExtra.DragOver, pSatExtra.DragOver, pMonExtra.DragOver, pFriExtra.DragOver
        myDragTextBox.Top = (e.Y - 80) - myDad.Top
        myDragTextBox.Left = (e.X - myDragTextBox.Width - 10) - myDad.Left
    End Sub

    ''' <summary>
    ''' Puts back the text and colours saved by TxtCol_DragEnter, undoing the preview when the drag
    ''' passes over a slot without dropping.
    ''' </summary>
    Private Sub TxtCol_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.text = myOldDropText
        sender.backcolor = myOldBackCol
        sender.forecolor = myOldForeCol

        brightnessCheck(sender)
    End Sub

    ''' <summary>
    ''' Saves the slot's current text and colours in shared fields before previewing the dragged row
    ''' on it, so DragLeave can restore them.
    ''' </summary>
    Private Sub TxtCol_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)


        If e.Data.GetDataPresent(GetType(DataRow)) Then
            e.Effect = DragDropEffects.Move
            ' These fields hold one box at a time, which works because a drag enters and leaves
            ' boxes one after another.
            myOldDropText = sender.text
            myOldBackCol = sender.backcolor
            myOldForeCol = sender.forecolor

            Dim myRow As DataRow = TryCast(e.Data.GetData(GetType(DataRow)), DataRow)
            sender.backcolor = Color.FromArgb(CInt(myRow.Item("cCOLOR")))
            sender.text = myRow.Item("cNAME")
            brightnessCheck(sender)
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' A right click records the box in mySelTextBox and opens the popup at the cursor; the menu
    ''' items then act on that stored box.
    ''' </summary>
    Private Sub TxtCol_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mySelTextBox = CType(sender, DevExpress.XtraEditors.TextEdit)
            Dim p = New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
            PopupMenu1.ShowPopup(BarManager1, p)
        End If
    End Sub

    Private Sub TxtCol_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)


    End Sub

    ''' <summary>
    ''' Records where a plain left click landed on a data row; any other click, a click off the
    ''' rows, or a held Shift, Ctrl or Alt key clears it so MouseMove starts no drag.
    ''' </summary>
    Private Sub view_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Get mouse coordinates and check if left mouse button is pressed.
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        downHitInfo = Nothing

        ' downHitInfo is cleared before the modifier check, so an early return also cancels any
        ' earlier pending drag.
        Dim hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(New Point(e.X, e.Y))
        ' Make sure shift and control keys are not pressed.
        If Control.ModifierKeys <> Keys.None Then
            Return
        End If
        ' If mouse button is pressed, save the row handles.
        If e.Button = MouseButtons.Left AndAlso hitInfo.RowHandle >= 0 Then
            downHitInfo = hitInfo
        End If
    End Sub
    ''' <summary>
    ''' Starts dragging the pressed row's DataRow once the mouse has moved far enough with the left
    ''' button held.
    ''' </summary>
    Private Sub view_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Get mouse coordinates and check if left mouse button is pressed.
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If e.Button = MouseButtons.Left AndAlso (Not downHitInfo Is Nothing) Then

            ' Create row Rectangle of DataRow on which the item was dragged
            ' and abort, if cursor is still in the area over DataRow.
            Dim dragRect As Rectangle = New Rectangle(New Point(CInt((downHitInfo.HitPoint.X - SystemInformation.DragSize.Width / 2)), CInt((downHitInfo.HitPoint.Y - SystemInformation.DragSize.Height / 2))), SystemInformation.DragSize)
            ' The rectangle is DragSize centred on the press point, e.g. a press at (100,50) with
            ' a 4 by 4 size spans x 98 to 101, so moving to (103,50) starts the drag.
            If (Not dragRect.Contains(New Point(e.X, e.Y))) Then

                ' Get the DataRow from the dragged row using the handle.
                Dim myRow As DataRow = view.GetDataRow(downHitInfo.RowHandle)
                ' Start the drag-and-drop operation with the DataRow.
                view.GridControl.DoDragDrop(myRow, DragDropEffects.Move)

                ' Reset the hit information after the drag-and-drop operation.
                downHitInfo = Nothing
                ' Marking the event handled stops the grid's own mouse-move processing after the
                ' drag has taken over.
                DevExpress.Utils.DXMouseEventArgs.GetMouseArgs(e).Handled = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' The box is reset on screen first, then its plan row is deleted and the day reloaded, and
    ''' RankColors runs last on the updated slots.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        ClearBox(mySelTextBox)
        KillSlot(mySelTextBox)
        RankColors()
    End Sub

    ''' <summary>
    ''' The empty look takes txtgroupcap's background colour and the text "Empty".
    ''' </summary>
    Private Sub ClearBox(ByVal MyBox As DevExpress.XtraEditors.TextEdit)
        MyBox.BackColor = txtgroupcap.BackColor
        brightnessCheck(MyBox)
        MyBox.Text = "Empty"
    End Sub

    ''' <summary>
    ''' Removes the s3CUTPLAN row for the box's day, slot and saw, using the same name parsing as
    ''' SaveSlot, then reloads that day.
    ''' </summary>
    Private Sub KillSlot(ByVal myTxtBox As DevExpress.XtraEditors.TextEdit)
        Dim mySQL As String = ""
        Dim myCmd As New OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        Dim myDay As Short = 0
        Dim myDayText As String = ""
        Dim myCutID As Long = 0
        Dim mySlot As Integer = 0
        Dim myPartCap As Integer = 0
        Dim myPercCap As Integer = 0

        myCutID = CLng(hiddenCutCapPlanList.Text)

        If myTxtBox.Name.Contains("Mon") = True Then
            myDay = CShort(1)
            myDayText = "Mon"
        End If
        If myTxtBox.Name.Contains("Tue") = True Then
            myDay = CShort(2)
            myDayText = "Tue"
        End If
        If myTxtBox.Name.Contains("Wed") = True Then
            myDay = CShort(3)
            myDayText = "Wed"
        End If
        If myTxtBox.Name.Contains("Thu") = True Then
            myDay = CShort(4)
            myDayText = "Thu"
        End If
        If myTxtBox.Name.Contains("Fri") = True Then
            myDay = CShort(5)
            myDayText = "Fri"
        End If
        If myTxtBox.Name.Contains("Sat") = True Then
            myDay = CShort(6)
            myDayText = "Sat"
        End If
        If myTxtBox.Name.Contains("Sun") = True Then
            myDay = CShort(7)
            myDayText = "Sun"
        End If

        mySlot = CInt(Mid(myTxtBox.Name, 6, Len(myTxtBox.Name)))
        Dim myTxt1 As DevExpress.XtraEditors.TextEdit = CType(FindObj("tb" & myDayText & mySlot.ToString & "Perc"), DevExpress.XtraEditors.TextEdit)
        ' These conversions run before the delete, so non-numeric text in the Perc or Cap box
        ' throws and leaves the row in place.
        myPercCap = CInt(myTxt1.Text)
        Dim myTxt As DevExpress.XtraEditors.TextEdit = CType(FindObj("tb" & myDayText & mySlot.ToString & "Cap"), DevExpress.XtraEditors.TextEdit)
        myPartCap = CInt(myTxt.Text)

        mySQL = "DELETE FROM s3CUTPLAN WHERE DAYOFWEEK=" & myDay.ToString & " AND SLOTNO=" & mySlot.ToString & " AND SAWNO =" & myCutID.ToString
        myCmd.CommandText = mySQL
        myCmd.ExecuteScalar()

        ' The reload rebuilds the day's display from the table after the deletion.
        LoadSlots(CLng(hiddenCutCapPlanList.Text), myDay)


    End Sub

    Private Sub txtgroupcap_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtgroupcap.EditValueChanged

    End Sub

    Private Sub txtgroupcap_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtgroupcap.MouseUp

    End Sub
    ''' <summary>
    ''' Reloads the available colour list on request.
    ''' </summary>
    Private Sub btnRefreshCols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCols.Click
        PopColours()
    End Sub



    ''' <summary>
    ''' Adds two extra slots to the day chosen in cboxDayList after confirmation; text not present
    ''' in the list is rejected with a message.
    ''' </summary>
    Private Sub btnAddSlotsToDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSlotsToDay.Click
        If cboxDayList.Properties.Items.Contains(cboxDayList.Text) = True Then
            ' cMsgBox returning 1 is treated here as the Yes answer.
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to add another 2 slots to " & cboxDayList.Text & "?", "Please Confirm", False, False) = 1 Then

                Dim myDay As Short = 0
                Dim myPanel As DevExpress.XtraEditors.PanelControl = Nothing
                Dim myLet As String = ""
                Select Case cboxDayList.Text
                    Case "Monday"
                        myDay = CShort(1)
                        myPanel = pMonExtra
                        myLet = "Mon"
                    Case "Tuesday"
                        myDay = CShort(2)
                        myPanel = pTueExtra
                        myLet = "Tue"
                    Case "Wednesday"
                        myDay = CShort(3)
                        myPanel = pWedExtra
                        myLet = "Wed"
                    Case "Thursday"
                        myDay = CShort(4)
                        myPanel = pThuExtra
                        myLet = "Thu"
                    Case "Friday"
                        myDay = CShort(5)
                        myPanel = pFriExtra
                        myLet = "Fri"
                    Case "Saturday"
                        myDay = CShort(6)
                        myPanel = pSatExtra
                        myLet = "Sat"
                    Case "Sunday"
                        myDay = CShort(7)
                        myPanel = pSunExtra
                        myLet = "Sun"
                End Select

                ' Two calls add the two slots the prompt mentions; each call works from the same
                ' day, panel and prefix.
                AddExtraSlots(myDay, myPanel, myLet, False, 0)
                AddExtraSlots(myDay, myPanel, myLet, False, 0)

            End If


        Else
            s3GBCode.cMsgBoxOK("Ok", "Please select a valid day from the list.", "Information", False, False)
        End If

    End Sub


    ''' <summary>
    ''' Returns the next Y position for a day's extra slot and, when bInc is set, moves it down 22
    ''' for the following one, e.g. myMonY 100 returns 100 and becomes 122; a day outside 1 to 7
    ''' returns 0.
    ''' </summary>
    Private Function GetYVal(ByVal iDay As Short, ByVal bInc As Boolean) As Integer
        Dim iRet As Integer = 0
        Select Case iDay
            Case 1
                iRet = myMonY
                If bInc = True Then myMonY = myMonY + 22
            Case 2
                iRet = myTueY
                If bInc = True Then myTueY = myTueY + 22
            Case 3
                iRet = myWedY
                If bInc = True Then myWedY = myWedY + 22
            Case 4
                iRet = myThuY
                If bInc = True Then myThuY = myThuY + 22
            Case 5
                iRet = myFriY
                If bInc = True Then myFriY = myFriY + 22
            Case 6
                iRet = mySatY
                If bInc = True Then mySatY = mySatY + 22
            Case 7
                iRet = mySunY
                If bInc = True Then mySunY = mySunY + 22
        End Select
        Return iRet
    End Function

    ''' <summary>
    ''' Returns the next extra slot number for a day from the highest iSLOT in agCUTPLANEXTRASLOTS.
    ''' </summary>
    Private Function GetSlotNum(ByVal iDay As Short) As Short
        Dim iRet As Short = 0
        Dim mySQL As String = ""
        Dim myCmd As New OleDb.OleDbCommand
        mySQL = "SELECT TOP 1 iSLOT FROM agCUTPLANEXTRASLOTS WHERE iDAY=" & iDay.ToString & " ORDER BY iSLOT DESC"
        myCmd.CommandText = mySQL
        myCmd.Connection = myDad.myOleConnection
        Try
            iRet = CShort(s3GBCode.FixNullInt((myCmd.ExecuteScalar)))
            ' A highest value of 0 is raised to 6, so the first extra slot is 7; otherwise it is
            ' one more, e.g. 9 gives 10, and an exception leaves iRet as it stood.
            If iRet = 0 Then iRet = CShort(6)
            iRet = CShort(iRet + 1)

        Catch ex As Exception

        End Try
        Return iRet
    End Function

End Class
