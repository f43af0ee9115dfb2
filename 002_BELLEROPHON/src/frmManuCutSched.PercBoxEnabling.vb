' Pairs each of thirty day-slot text boxes, tbMon1 through tbFri6, with a companion box whose name
' adds "Perc", and switches that companion on or off. EnablePercBox turns the companion on and
' then moves keyboard focus using the form's tab order. DisEnablePercBox turns it off and resets
' its text to "0" without touching focus. Both methods choose the companion purely by the sender's
' Name string, so a box whose name is not listed is ignored. The methods share no state beyond the
' Perc controls themselves, and callers decide which one runs for a given slot.
Imports System.Data.SqlClient
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.Math

Partial Public Class frmManuCutSched
    Inherits System.Windows.Forms.Form

#Region " Enable/Disable PercBoxes "

    ''' <summary>
    ''' Enables the Perc box that matches the sender, then shifts focus to a position found from a
    ''' neighbouring slot's Perc box. There is no return value, and nothing is raised for an unknown
    ''' name.
    ''' </summary>
    Private Sub EnablePercBox(ByVal sender As System.Windows.Forms.TextBox)
        ' This enabling pass must finish before the focus pass below. SelectNextControl only stops
        ' on controls that can be selected, and a disabled box is skipped.
        Select Case sender.Name
            Case "tbMon1"
                tbMon1Perc.Enabled = True
            Case "tbMon2"
                tbMon2Perc.Enabled = True
            Case "tbMon3"
                tbMon3Perc.Enabled = True
            Case "tbMon4"
                tbMon4Perc.Enabled = True
            Case "tbMon5"
                tbMon5Perc.Enabled = True
            Case "tbMon6"
                tbMon6Perc.Enabled = True
            Case "tbTue1"
                tbTue1Perc.Enabled = True
            Case "tbTue2"
                tbTue2Perc.Enabled = True
            Case "tbTue3"
                tbTue3Perc.Enabled = True
            Case "tbTue4"
                tbTue4Perc.Enabled = True
            Case "tbTue5"
                tbTue5Perc.Enabled = True
            Case "tbTue6"
                tbTue6Perc.Enabled = True
            Case "tbWed1"
                tbWed1Perc.Enabled = True
            Case "tbWed2"
                tbWed2Perc.Enabled = True
            Case "tbWed3"
                tbWed3Perc.Enabled = True
            Case "tbWed4"
                tbWed4Perc.Enabled = True
            Case "tbWed5"
                tbWed5Perc.Enabled = True
            Case "tbWed6"
                tbWed6Perc.Enabled = True
            Case "tbThu1"
                tbThu1Perc.Enabled = True
            Case "tbThu2"
                tbThu2Perc.Enabled = True
            Case "tbThu3"
                tbThu3Perc.Enabled = True
            Case "tbThu4"
                tbThu4Perc.Enabled = True
            Case "tbThu5"
                tbThu5Perc.Enabled = True
            Case "tbThu6"
                tbThu6Perc.Enabled = True
            Case "tbFri1"
                tbFri1Perc.Enabled = True
            Case "tbFri2"
                tbFri2Perc.Enabled = True
            Case "tbFri3"
                tbFri3Perc.Enabled = True
            Case "tbFri4"
                tbFri4Perc.Enabled = True
            Case "tbFri5"
                tbFri5Perc.Enabled = True
            Case "tbFri6"
                tbFri6Perc.Enabled = True
        End Select

        ' Each case names the Perc box of the following slot and passes forward=False, so focus
        ' goes to the control just before that box in tab order rather than to the box itself.
        ' tabStopOnly=False lets controls without TabStop count, nested=True searches child
        ' containers, and wrap=True cycles past the ends of the tab order. For example, for tbMon1
        ' the search starts at tbMon2Perc and steps back one position.
        Select Case sender.Name
            Case "tbMon1"
                SelectNextControl(tbMon2Perc, False, False, True, True)
            Case "tbMon2"
                SelectNextControl(tbMon3Perc, False, False, True, True)
            Case "tbMon3"
                SelectNextControl(tbMon4Perc, False, False, True, True)
            Case "tbMon4"
                SelectNextControl(tbMon5Perc, False, False, True, True)
            Case "tbMon5"
                SelectNextControl(tbMon6Perc, False, False, True, True)
            Case "tbMon6"
                ' Slot 6 of one day chains to slot 1 of the next day, so Monday's last box steps
                ' back from tbTue1Perc. The same pattern repeats for Tue6, Wed6 and Thu6.
                SelectNextControl(tbTue1Perc, False, False, True, True)
            Case "tbTue1"
                SelectNextControl(tbTue2Perc, False, False, True, True)
            Case "tbTue2"
                SelectNextControl(tbTue3Perc, False, False, True, True)
            Case "tbTue3"
                SelectNextControl(tbTue4Perc, False, False, True, True)
            Case "tbTue4"
                SelectNextControl(tbTue5Perc, False, False, True, True)
            Case "tbTue5"
                SelectNextControl(tbTue6Perc, False, False, True, True)
            Case "tbTue6"
                SelectNextControl(tbWed1Perc, False, False, True, True)
            Case "tbWed1"
                SelectNextControl(tbWed2Perc, False, False, True, True)
            Case "tbWed2"
                SelectNextControl(tbWed3Perc, False, False, True, True)
            Case "tbWed3"
                SelectNextControl(tbWed4Perc, False, False, True, True)
            Case "tbWed4"
                SelectNextControl(tbWed5Perc, False, False, True, True)
            Case "tbWed5"
                SelectNextControl(tbWed6Perc, False, False, True, True)
            Case "tbWed6"
                SelectNextControl(tbThu1Perc, False, False, True, True)
            Case "tbThu1"
                SelectNextControl(tbThu2Perc, False, False, True, True)
            Case "tbThu2"
                SelectNextControl(tbThu3Perc, False, False, True, True)
            Case "tbThu3"
                SelectNextControl(tbThu4Perc, False, False, True, True)
            Case "tbThu4"
                SelectNextControl(tbThu5Perc, False, False, True, True)
            Case "tbThu5"
                SelectNextControl(tbThu6Perc, False, False, True, True)
            Case "tbThu6"
                SelectNextControl(tbFri1Perc, False, False, True, True)
            Case "tbFri1"
                SelectNextControl(tbFri2Perc, False, False, True, True)
            Case "tbFri2"
                SelectNextControl(tbFri3Perc, False, False, True, True)
            Case "tbFri3"
                SelectNextControl(tbFri4Perc, False, False, True, True)
            Case "tbFri4"
                SelectNextControl(tbFri5Perc, False, False, True, True)
            Case "tbFri5"
                SelectNextControl(tbFri6Perc, False, False, True, True)
            Case "tbFri6"
                ' tbFri6 has no following slot, so the direction is reversed. The search starts at
                ' tbFri5Perc and moves forward (forward=True) to the control after it in tab
                ' order.
                SelectNextControl(tbFri5Perc, True, False, True, True)
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reverses EnablePercBox for one slot: it disables the matching Perc box and writes "0" into
    ''' it, so after the call the box holds "0" whatever it held before. Unlike enabling, this
    ''' leaves focus where it is.
    ''' </summary>
    Private Sub DisEnablePercBox(ByVal sender As System.Windows.Forms.TextBox)
        ' Disabling runs first. The text is still written in the second pass, because code can set
        ' a disabled TextBox's Text property.
        Select Case sender.Name
            Case "tbMon1"
                tbMon1Perc.Enabled = False
            Case "tbMon2"
                tbMon2Perc.Enabled = False
            Case "tbMon3"
                tbMon3Perc.Enabled = False
            Case "tbMon4"
                tbMon4Perc.Enabled = False
            Case "tbMon5"
                tbMon5Perc.Enabled = False
            Case "tbMon6"
                tbMon6Perc.Enabled = False
            Case "tbTue1"
                tbTue1Perc.Enabled = False
            Case "tbTue2"
                tbTue2Perc.Enabled = False
            Case "tbTue3"
                tbTue3Perc.Enabled = False
            Case "tbTue4"
                tbTue4Perc.Enabled = False
            Case "tbTue5"
                tbTue5Perc.Enabled = False
            Case "tbTue6"
                tbTue6Perc.Enabled = False
            Case "tbWed1"
                tbWed1Perc.Enabled = False
            Case "tbWed2"
                tbWed2Perc.Enabled = False
            Case "tbWed3"
                tbWed3Perc.Enabled = False
            Case "tbWed4"
                tbWed4Perc.Enabled = False
            Case "tbWed5"
                tbWed5Perc.Enabled = False
            Case "tbWed6"
                tbWed6Perc.Enabled = False
            Case "tbThu1"
                tbThu1Perc.Enabled = False
            Case "tbThu2"
                tbThu2Perc.Enabled = False
            Case "tbThu3"
                tbThu3Perc.Enabled = False
            Case "tbThu4"
                tbThu4Perc.Enabled = False
            Case "tbThu5"
                tbThu5Perc.Enabled = False
            Case "tbThu6"
                tbThu6Perc.Enabled = False
            Case "tbFri1"
                tbFri1Perc.Enabled = False
            Case "tbFri2"
                tbFri2Perc.Enabled = False
            Case "tbFri3"
                tbFri3Perc.Enabled = False
            Case "tbFri4"
                tbFri4Perc.Enabled = False
            Case "tbFri5"
                tbFri5Perc.Enabled = False
            Case "tbFri6"
                tbFri6Perc.Enabled = False
        End Select

        ' A name not in this list leaves both the Enabled state and the text unchanged, the same
        ' fall-through as in the first Select Case.
        Select Case sender.Name
            Case "tbMon1"
                tbMon1Perc.Text = "0"
            Case "tbMon2"
                tbMon2Perc.Text = "0"
            Case "tbMon3"
                tbMon3Perc.Text = "0"
            Case "tbMon4"
                tbMon4Perc.Text = "0"
            Case "tbMon5"
                tbMon5Perc.Text = "0"
            Case "tbMon6"
                tbMon6Perc.Text = "0"
            Case "tbTue1"
                tbTue1Perc.Text = "0"
            Case "tbTue2"
                tbTue2Perc.Text = "0"
            Case "tbTue3"
                tbTue3Perc.Text = "0"
            Case "tbTue4"
                tbTue4Perc.Text = "0"
            Case "tbTue5"
                tbTue5Perc.Text = "0"
            Case "tbTue6"
                tbTue6Perc.Text = "0"
            Case "tbWed1"
                tbWed1Perc.Text = "0"
            Case "tbWed2"
                tbWed2Perc.Text = "0"
            Case "tbWed3"
                tbWed3Perc.Text = "0"
            Case "tbWed4"
                tbWed4Perc.Text = "0"
            Case "tbWed5"
                tbWed5Perc.Text = "0"
            Case "tbWed6"
                tbWed6Perc.Text = "0"
            Case "tbThu1"
                tbThu1Perc.Text = "0"
            Case "tbThu2"
                tbThu2Perc.Text = "0"
            Case "tbThu3"
                tbThu3Perc.Text = "0"
            Case "tbThu4"
                tbThu4Perc.Text = "0"
            Case "tbThu5"
                tbThu5Perc.Text = "0"
            Case "tbThu6"
                tbThu6Perc.Text = "0"
            Case "tbFri1"
                tbFri1Perc.Text = "0"
            Case "tbFri2"
                tbFri2Perc.Text = "0"
            Case "tbFri3"
                tbFri3Perc.Text = "0"
            Case "tbFri4"
                tbFri4Perc.Text = "0"
            Case "tbFri5"
                tbFri5Perc.Text = "0"
            Case "tbFri6"
                ' tbFri6 is handled like every other slot here, with no end-of-week special case
                ' like the one EnablePercBox uses for focus.
                tbFri6Perc.Text = "0"
        End Select
        Exit Sub
    End Sub

#End Region

End Class
