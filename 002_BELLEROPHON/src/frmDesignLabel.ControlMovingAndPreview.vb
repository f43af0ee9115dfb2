' Lets the user lay out a label by dragging and resizing its field controls and the label panel
' itself, remove or convert fields, and open a print preview. The mouse handlers turn the screen
' cursor position into panel coordinates by subtracting the sizes and offsets of the surrounding
' layout (navigation bar, splitter position, ribbon, panel locations) and then keep the result
' inside the panel. A left-button drag moves a control and a right-button drag resizes it. Any
' edit made while not loading sets bUpdateMade, the form-wide unsaved-changes flag. The preview
' builds a frmImageView at run time, keeps it in myPublicImageView and wires its paint, print,
' close and dispose handlers.
Option Explicit On 
Imports System.Net.Mail
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' A right-button press only changes the cursor; the resize itself happens in
    ''' myBarCodeBox_MouseMove while the button stays held.
    ''' </summary>
    Private Sub myBarCodeBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            System.Windows.Forms.Cursor.Current = Cursors.SizeAll
        End If
    End Sub

    Private Sub myBarCodeBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                System.Windows.Forms.Cursor.Current = Cursors.SizeAll

                Dim myH As Integer = pnlLabel.Height
                Dim myW As Integer = pnlLabel.Width
                Dim newY As Integer
                Dim newX As Integer

                ' Converts screen X to panel X by taking off the splitter position, the panel's X,
                ' the nav bar width and a fixed 50-pixel margin. For example, mouse X 700,
                ' splitter 200, panel X 10 and nav bar 150 give 700 - 410 = 290.
                newX = System.Windows.Forms.Control.MousePosition.X - (splCLabel.SplitterPosition + pnlLabel.Location.X + myDAD.nbcMain.Width + 50)
                newY = System.Windows.Forms.Control.MousePosition.Y - (myDAD.ribsMain.Height + myDAD.PanelControl1.Location.Y + pnlLabel.Location.Y + TextEdit1.Height + 15)

                ' sender is an Object, so Top, Left, Height and Width are reached by late binding,
                ' and any control with those properties works here.
                sender.top = newY
                sender.left = newX

                ' Only the top-left corner is clamped. With a panel height of 300 and newY 320,
                ' top becomes 295, and a negative value becomes 5.
                If newY > myH Then
                    sender.top = myH - 5
                ElseIf newY < 0 Then
                    sender.top = 5
                End If

                If newX > myW Then
                    sender.left = myW - 5
                ElseIf newX < 0 Then
                    sender.left = 5
                End If

                If Not bLoading Then bUpdateMade = True

            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                System.Windows.Forms.Cursor.Current = Cursors.SizeNESW
                sender.ContextMenuStrip = Nothing
                ' Height and width are set to the cursor's position within the panel (without the
                ' 15 and 50 margins used when moving). They are not measured from the control's
                ' own top-left corner.
                sender.height = System.Windows.Forms.Control.MousePosition.Y - (myDAD.ribsMain.Height + myDAD.PanelControl1.Location.Y + pnlLabel.Location.Y + TextEdit1.Height)
                sender.width = System.Windows.Forms.Control.MousePosition.X - (splCLabel.SplitterPosition + pnlLabel.Location.X + myDAD.nbcMain.Width)
            End If
        Catch ex As Exception

        End Try
        ' This runs after the Try block, even if it threw, so a right-drag resize also marks the
        ' label as changed while any button is held.
        If Not bLoading And e.Button <> Windows.Forms.MouseButtons.None Then bUpdateMade = True
    End Sub

    Private Sub pnlLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        pnlLabel.Focus()
    End Sub
    Private Sub pnlLabel_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs)
        If Not bLoading Then bUpdateMade = True
    End Sub
    ''' <summary>
    ''' A right-button drag on the empty panel resizes the label itself. Dock is cleared first so
    ''' docking does not override the new size.
    ''' </summary>
    Private Sub pnlLabel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlLabel.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                System.Windows.Forms.Cursor.Current = Cursors.SizeNWSE
                pnlLabel.Dock = DockStyle.None
                sender.height = System.Windows.Forms.Control.MousePosition.Y - myDAD.ribsMain.Height - myDAD.PanelControl1.Location.Y - pnlLabel.Location.Y
                sender.width = System.Windows.Forms.Control.MousePosition.X - ((myDAD.nbcMain.Width + splCLabel.SplitterPosition) + pnlLabel.Location.X)


                ' Width stops at pnlSelectedControl's left edge. With that control at X 600 and
                ' the panel at X 20, the width is capped at 580.
                If sender.width > pnlSelectedControl.Location.X - pnlLabel.Location.X Then
                    sender.width = pnlSelectedControl.Location.X - pnlLabel.Location.X
                End If
                ' A height taller than Panel2 is cut to Panel2's height minus the panel's Y. For
                ' example, 500 - 12 gives 488.
                If sender.height > splCLabel.Panel2.Height Then
                    sender.height = splCLabel.Panel2.Height - pnlLabel.Location.Y
                End If

                ' The size boxes mirror the dragged size so the typed and dragged dimensions stay
                ' in step.
                txtLabelHeight.Text = CStr(sender.height)
                txtLabelWidth.Text = CStr(sender.width)

                ' The change is flagged only when a label is selected in cbLabels.
                If Not bLoading And cbLabels.SelectedItem <> "" Then bUpdateMade = True
            End If
        Catch ex As Exception

        End Try
    End Sub
 
    Private Sub myTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    ''' <summary>
    ''' Same idea as the bar code drag, but with offsets of 25 and 75 and without subtracting
    ''' pnlLabel's Y. txtContData shows the X offset and raw mouse coordinates as it runs.
    ''' </summary>
    Private Sub myTextBox_MouseMove2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then

                txtContData.Text = CStr(splCLabel.SplitterPosition + pnlLabel.Location.X + myDAD.nbcMain.Width)
                txtContData.Text = txtContData.Text & " MousePosition.X " & System.Windows.Forms.Control.MousePosition.X & " MousePosition.Y " & System.Windows.Forms.Control.MousePosition.Y

                System.Windows.Forms.Cursor.Current = Cursors.SizeAll

                Dim myH As Integer = pnlLabel.Height
                Dim myW As Integer = pnlLabel.Width
                Dim newY As Integer
                Dim newX As Integer
                newX = System.Windows.Forms.Control.MousePosition.X - (splCLabel.SplitterPosition + pnlLabel.Location.X + myDAD.nbcMain.Width + 25)
                newY = System.Windows.Forms.Control.MousePosition.Y - (myDAD.ribsMain.Height + myDAD.PanelControl1.Location.Y + TextEdit1.Height + 75)
                ' The box is moved first and then pulled back inside the panel by the checks
                ' below.
                sender.location = New Point(newX, newY)


                ' Moves the box back so its bottom edge stays inside the label. The right edge
                ' uses the width the same way, so with myW 400 and width 100 the left becomes 300.
                If newY + sender.height > myH Then
                    sender.top = myH - sender.height
                ElseIf newY < 0 Then
                    sender.top = 5
                End If

                If newX + sender.width > myW Then
                    sender.left = myW - sender.WIDTH
                ElseIf newX < 0 Then
                    sender.left = 5
                End If

                If Not bLoading Then bUpdateMade = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' resizeKey is true only while Shift is held; KeyDown sets it and this clears it.
    ''' </summary>
    Private Sub myTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        resizeKey = False
    End Sub
    Private Sub myTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim myRow As DataRow
        If e.KeyCode = Keys.Delete Then
            ' Filters the fields grid to the row whose Dtb_Name equals the box's text. Single
            ' quotes are doubled so the text stays valid inside the filter expression.
            grdViewFields.ActiveFilterString = "Dtb_Name = '" & CStr(sender.text).Replace("'", "''") & "'"
            If grdViewFields.RowCount > 0 Then
                myRow = grdViewFields.GetDataRow(0)
                ' Blanking "On Label" marks the field as no longer placed. The filter is then
                ' cleared and the box is removed from the panel.
                myRow.Item("On Label") = ""
            End If
            grdViewFields.ActiveFilterString = ""
            pnlLabel.Controls.Remove(sender)
        ElseIf e.KeyCode = Keys.ShiftKey Then
            resizeKey = True
        End If
    End Sub
    ''' <summary>
    ''' Replaces a clicked label with an editable TextEdit at the same position, carrying the same
    ''' text and Tag. Only KeyDown and LostFocus are wired, so the drag handlers here do not apply
    ''' to it.
    ''' </summary>
    Public Sub myLabel_Edit(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim myNewTextBox As New TextEdit
        myNewTextBox.Text = sender.text
        myNewTextBox.Tag = sender.tag
        myNewTextBox.Location = New Point(sender.location.x, sender.location.y)
        AddHandler myNewTextBox.KeyDown, AddressOf myTextBox_KeyDown
        AddHandler myNewTextBox.LostFocus, AddressOf myLabel_LostFocus
        pnlLabel.Controls.Remove(sender)
        pnlLabel.Controls.Add(myNewTextBox)
    End Sub
    Private Sub myBarCodeBox_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A double-click removes the bar code from the label at once.
        pnlLabel.Controls.Remove(sender)
    End Sub
    ''' <summary>
    ''' Returns True only if the grid has rows and every row's second column is non-empty. The first
    ''' empty value stops the loop with False, and zero rows also gives False.
    ''' </summary>
    Public Function checkParams() As Boolean
        Dim myRow As DataRow
        Dim myIndex, myEnd As Integer
        checkParams = False
        myEnd = grdViewParams.RowCount - 1
        For myIndex = 0 To myEnd
            myRow = grdViewParams.GetDataRow(myIndex)
            If myRow.Item(1) <> "" Then
                checkParams = True
            Else
                checkParams = False
                Exit For
            End If
        Next

    End Function
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Clears the paint and error flags before the new preview window paints.
        bPainted = False
        bError = False
        sender.Focus()
        If pnlLabel.Controls.Count > 0 Then
            ' checkParams is False for an empty grid, so RowCount = 0 is tested separately to let
            ' labels without parameters preview.
            If checkParams() Or grdViewParams.RowCount = 0 Then
                Dim myImageView As New frmImageView
                Dim myPanel As New Panel
                Dim btnCloseView As New SimpleButton
                Dim btnPrintView As New SimpleButton
                btnCloseView.Text = "Close Preview"
                btnPrintView.Text = "Print Label"
                ' The view's own controls are cleared and two buttons are docked at the bottom;
                ' BringToFront fixes their docking order.
                myImageView.Controls.Clear()
                myImageView.Text = "Preview of label " + txtLabName.Text
                myImageView.Controls.Add(btnCloseView)
                myImageView.Controls.Add(btnPrintView)
                myPanel.Dock = DockStyle.Fill
                btnCloseView.Dock = DockStyle.Bottom
                btnPrintView.Dock = DockStyle.Bottom
                btnCloseView.BringToFront()
                btnPrintView.BringToFront()
                myImageView.Width = pnlLabel.Width
                ' The window is sized to the label plus both buttons and a 5-pixel margin.
                myImageView.Height = pnlLabel.Height + btnPrintView.Height + btnCloseView.Height + 5

                myImageView.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                ' Kept in a form-level field so the paint, print and close handlers can reach this
                ' window.
                myPublicImageView = myImageView

                'this will set label with information for printing

                AddHandler myImageView.Paint, AddressOf myImageView_Paint

                AddHandler btnCloseView.Click, AddressOf myCloseButton_Click
                AddHandler btnPrintView.Click, AddressOf myPrintButton_Click
                AddHandler myPublicImageView.Disposed, AddressOf myForm_Disposed
                ' With autoPrint set, printing runs without showing the window. Otherwise the
                ' window is shown and Preview is disabled while it is open.
                If autoPrint Then
                    btnPrintView.PerformClick()
                Else
                    myPublicImageView.Show()
                    btnPreview.Enabled = False
                End If
            Else
                s3GBCode.cMsgBoxOK("OK", "You haven't entered all of the parameters the label requires.", "Error", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "This label has no information on it and won't be displayed.", "Error", True, True)
        End If

    End Sub
End Class
