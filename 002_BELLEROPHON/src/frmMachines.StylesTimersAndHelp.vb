' Drives the look and the extra behaviour of the machines form, apart from loading data. Two
' RowStyle handlers colour grid rows from a CUTstatus code that a MISSING flag can raise to 4 or
' 5. Resize and splitter handlers pin the layout to the form width. Timers refresh the cut list
' when forboolflag is set and show stopwatch time. On load, every control gets a hover handler
' that opens help.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports BELLEROPHON.s3GBCode
Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Colours a grouped row by scanning every DETAIL row whose GROUP2 equals this row's GROUP1, so
    ''' the cost grows with the size of DETAIL for each painted row.
    ''' </summary>
    Private Sub GridView2_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView2.RowStyle

        Dim BkColor As Integer
        Dim detailIndex As Long = 0


        'try to make the mo screen the same color as all other components
        GridControl2.BackColor = Color.LightBlue

        ' Any exception, such as comparing a DBNull cell, ends the scan and leaves the appearance
        ' as it was set up to that point.
        Try
            If e.RowHandle >= 0 Then

                'CUT and MISSING COLORCODES
                '0 = BLUE_________ADDED
                '1 = RED
                '2 = YELLOW-------MISSING?????
                '3 = GREEN
                '4 = BLACK
                BkColor = 0

                ' BkColor is set only once before the loop, so the highest CUTstatus seen so far
                ' is kept across matching rows. A 4 or 5 from a missing item is only replaced by a
                ' larger CUTstatus. With statuses 3 then 1 (missing), the row goes green and then
                ' black.
                For detailIndex = 0 To Me.myDataSet.Tables("DETAIL").Rows.Count - 1

                    If GridView2.GetRowCellValue(e.RowHandle, "GROUP1") = Me.myDataSet.Tables("DETAIL").Rows(detailIndex).Item("GROUP2") Then

                        ' is this item CUT?
                        If BkColor <= Me.myDataSet.Tables("DETAIL").Rows(detailIndex).Item("CUTstatus") Then
                            BkColor = Me.myDataSet.Tables("DETAIL").Rows(detailIndex).Item("CUTstatus")
                        End If

                        ' is this item MISSING?
                        If Me.myDataSet.Tables("DETAIL").Rows(detailIndex).Item("MISSING") = True And _
                                         Me.myDataSet.Tables("DETAIL").Rows(detailIndex).Item("CUTstatus") = 1 Then
                            BkColor = 4
                        End If

                        ' is this item MISSING? and CUT?
                        If Me.myDataSet.Tables("DETAIL").Rows(detailIndex).Item("MISSING") = True And _
                                         Me.myDataSet.Tables("DETAIL").Rows(detailIndex).Item("CUTstatus") = 2 Then
                            BkColor = 5
                        End If

                        ' The colour is applied inside the loop, so the last matching detail row
                        ' sets the final look. BkColor 0, or any value not listed, keeps the
                        ' grid's default colours.
                        Select Case BkColor

                            Case 1
                                e.Appearance.BackColor = Color.DarkRed
                                e.Appearance.ForeColor = Color.White

                            Case 2
                                e.Appearance.BackColor = Color.DarkKhaki
                                e.Appearance.ForeColor = Color.Black

                            Case 3
                                e.Appearance.BackColor = Color.DarkGreen
                                e.Appearance.ForeColor = Color.White

                            Case 4
                                e.Appearance.BackColor = Color.Black
                                e.Appearance.ForeColor = Color.White

                            Case 5
                                e.Appearance.BackColor = Color.Black
                                e.Appearance.ForeColor = Color.Red


                        End Select
                    End If

                Next

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Colours a row from its own CUTstatus and MISSING cells, read late-bound from the sender
    ''' view, with no scan of other tables.
    ''' </summary>
    Private Sub GridView3_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView2.RowStyle

        Dim BkColor As Integer

        Try
            If e.RowHandle >= 0 Then

                'CUT and MISSING COLORCODES
                '0 = BLUE_________ADDED
                '1 = RED
                '2 = YELLOW-------MISSING?????
                '3 = GREEN
                '4 = BLACK

                'Is this CUT?
                BkColor = sender.GetRowCellValue(e.RowHandle, "CUTstatus")

                'Is this Item "Missing"/Flagged?
                If sender.GetRowCellValue(e.RowHandle, "MISSING") = True And _
                        sender.GetRowCellValue(e.RowHandle, "CUTstatus") = 1 Then

                    ' A missing item with status 1 is shown as black on white.
                    BkColor = 4

                End If

                If sender.GetRowCellValue(e.RowHandle, "MISSING") = True And _
                    sender.GetRowCellValue(e.RowHandle, "CUTstatus") = 2 Then

                    ' A missing item with status 2 is shown as red on black.
                    BkColor = 5

                End If

                Select Case BkColor

                    Case 1
                        e.Appearance.BackColor = Color.DarkRed
                        e.Appearance.ForeColor = Color.White

                    Case 2
                        e.Appearance.BackColor = Color.DarkKhaki
                        e.Appearance.ForeColor = Color.Black

                    Case 3
                        e.Appearance.BackColor = Color.DarkGreen
                        e.Appearance.ForeColor = Color.White

                    Case 4
                        e.Appearance.BackColor = Color.Black
                        e.Appearance.ForeColor = Color.White

                    Case 5
                        e.Appearance.BackColor = Color.Black
                        e.Appearance.ForeColor = Color.Red


                End Select

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' hiddenMachineList must hold its entries in the same order as machineDropDown, because only
    ''' the index is copied across and Saw is read from the hidden list's text.
    ''' </summary>
    Private Sub machineLookup_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles machineDropDown.SelectedIndexChanged

        Me.hiddenMachineList.SelectedIndex = Me.machineDropDown.SelectedIndex
        Me.Saw = Me.hiddenMachineList.Text

        RefreshCutlist()

    End Sub
    Private Sub SplitContainerControl1_SplitterMoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl1.SplitterMoved
        ' Any drag of the splitter is undone, so the right-hand panel stays about 282 pixels from
        ' the form's right edge.
        Me.SplitContainerControl1.SplitterPosition = Me.Width - 282
    End Sub
    Private Sub frmMachines_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.SplitContainerControl1.SplitterPosition = Me.Width - 282
        SplitContainerControl2.SplitterPosition = 35

        ' Centres the drop-down, shifted 5 pixels left. With a width of 1000 and a drop-down 200
        ' wide, X is 500 - 100 - 5 = 395.
        Me.machineDropDown.Location = New Point(Me.Width / 2 - Me.machineDropDown.Width / 2 - 5, 4)
        Me.btnMachine.Location = New Point(Me.Width / 2 + 5)
        ' Places GroupCombo to the left of the drop-down's centred edge, with a 5 pixel gap.
        Me.GroupCombo.Location = New Point((Me.Width / 2 - Me.machineDropDown.Width / 2) - Me.GroupCombo.Width - 5, 4)
        Me.ProcessTimer.Location = New Point(Me.Width - ProcessTimer.Width - 5, 5)

        ' The order selector sits 10 pixels to the right of the drop-down.
        Me.rgOrder.Left = machineDropDown.Left + machineDropDown.Width + 10
    End Sub

    Private Sub SplitContainerControl2_SplitterMoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl2.SplitterMoved
        ' The top panel of SplitContainerControl2 is held at 35 pixels, matching the value set on
        ' resize.
        Me.SplitContainerControl2.SplitterPosition = 35
    End Sub
    ''' <summary>
    ''' Picks a label's text colour by comparing the perceived brightness of its back colour with
    ''' AntiqueWhite, using the 299/587/114 luma weights. Black gives 0 against 237, a difference of
    ''' 237, which keeps AntiqueWhite. LightBlue gives about 205, a difference of 32, below 125, so
    ''' the text becomes Navy.
    ''' </summary>
    Public Function brightnessCheck(ByVal lblObject As Object) As Boolean
        ' Setting the fore colour first means b always measures AntiqueWhite, not the label's
        ' earlier colour.
        lblObject.ForeColor = Color.AntiqueWhite
        Dim a, b, diff As Long
        Dim g, h, i, l, m, n As Short

        diff = 0
        g = lblObject.backcolor.R.ToString
        h = lblObject.backcolor.G.ToString
        i = lblObject.backcolor.B.ToString
        l = lblObject.forecolor.R.ToString
        m = lblObject.forecolor.G.ToString
        n = lblObject.forecolor.B.ToString
        a = (g * 299 + h * 587 + i * 114) / 1000
        b = (l * 299 + m * 587 + n * 114) / 1000
        diff = b - a


        If diff < 125 Then
            lblObject.ForeColor = Color.Navy
        Else
            lblObject.ForeColor = Color.AntiqueWhite
        End If
    End Function
    ''' <summary>
    ''' Passing True changes nothing. Passing False hides the machine buttons, moves the list panel
    ''' to the top corner and sets forboolflag, which lets rTime refresh the cut list on each tick.
    ''' </summary>
    Public Sub allowMachineBtns(ByVal Ballow As Boolean)
        If Ballow = True Then Exit Sub
        PanelControl3.Visible = False
        PanelControl2.Location = New Point(0, 0)
        Me.forboolflag = True
        Me.Button3.Visible = False
        lvDone.Size = New Size(260, 429)
        lvDone.Location = New Point(1, 37)
    End Sub
    Private Sub rTime_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles rTime.Tick
        ' The timer may keep ticking, but it reloads only after allowMachineBtns(False) has set
        ' the flag.
        If Me.forboolflag = True Then
            RefreshCutlist()
        End If
    End Sub
    Private Sub DummyTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles DummyTimer.Tick

        ' Elapsed.Hours runs from 0 to 23, so whole days drop out of the display.
        Me.ProcessTimer.Text = "Process Timer: " & Format(Me.stpWatch.Elapsed.Hours, "00") & ":" & Format(Me.stpWatch.Elapsed.Minutes, "00") & ":" & _
            Format(Me.stpWatch.Elapsed.Seconds, "00") & ":" & _
            Format(Me.stpWatch.Elapsed.Milliseconds, "000")

    End Sub
    ''' <summary>
    ''' Shows help for the hovered control, with its Text as the title. A sender without a Text
    ''' property, or with empty text, falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim s As String
        Try
            s = sender.text
        Catch ex As Exception
            s = "Help"
        End Try

        If s = "" Then s = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, s, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, so children get the handler before their container.
    ''' Controls added after load get none, and each call adds another handler to every control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim c As Control

        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then ItterateControls(c)
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
    Private Sub btnMachine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMachine.Click

    End Sub
    Private Sub rgOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgOrder.SelectedIndexChanged
        ' Only indices 0 and 1 change gbSORT. Any other selection keeps the previous sort before
        ' the list is reloaded.
        If Me.rgOrder.SelectedIndex = 0 Then gbSORT = "X"
        If Me.rgOrder.SelectedIndex = 1 Then gbSORT = "Y"

        RefreshCutlist()

    End Sub
End Class
