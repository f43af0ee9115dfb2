' Keeps one day's work and lunch times in order whenever any of the 28 start, finish or lunch time
' editors changes. The handler finds the day's panel from the sender's name, loads that panel's
' four TimeEdits, clamps finish and lunch times against each other, shows the apply and cancel
' buttons, then calls PopSchedFromTimes. Changes made while blnLoading is set skip the clamping
' and buttons but still reach PopSchedFromTimes.
Imports Microsoft.Win32
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing.Printing
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGauges.Core.Model, DevExpress.XtraGauges.Win, DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraPrinting
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub timeEditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timeStartMonday.EditValueChanged, timeFinMonday.EditValueChanged, timeStartTuesday.EditValueChanged, timeFinTuesday.EditValueChanged, timeStartWednesday.EditValueChanged, timeFinWednesday.EditValueChanged, timeStartThursday.EditValueChanged, timeFinThursday.EditValueChanged, timeStartFriday.EditValueChanged, timeFinFriday.EditValueChanged, timeStartSaturday.EditValueChanged, timeFinSaturday.EditValueChanged, timeStartSunday.EditValueChanged, timeFinSunday.EditValueChanged, timeLunchStartFriday.EditValueChanged, timeLunchFinFriday.EditValueChanged, timeLunchStartWednesday.EditValueChanged, timeLunchFinWednesday.EditValueChanged, timeLunchStartThursday.EditValueChanged, timeLunchFinThursday.EditValueChanged, timeLunchStartMonday.EditValueChanged, timeLunchFinMonday.EditValueChanged, timeLunchStartSaturday.EditValueChanged, timeLunchFinSaturday.EditValueChanged, timeLunchStartSunday.EditValueChanged, timeLunchFinSunday.EditValueChanged, timeLunchStartTuesday.EditValueChanged, timeLunchFinTuesday.EditValueChanged
        If s3GBCode.FixNull(sender.name) <> "" And Not blnLoading Then
            Dim pnlDay As DevExpress.XtraEditors.PanelControl = Nothing
            ' Characters 5 to 7 of the name tell the editor kind, e.g. "timeStartMonday" gives
            ' "Sta" and "timeFinMonday" gives "Fin".
            Select Case Mid(sender.name, 5, 3)
                Case "Sta"
                    ' "timeStart" is 9 characters, so the day name starts at 10: "timeStartMonday"
                    ' gives panel "pnlMonday".
                    pnlDay = pnlTimes.Controls("pnl" + Mid(sender.name, 10))
                Case "Fin"
                    pnlDay = pnlTimes.Controls("pnl" + Mid(sender.name, 8))
                Case "Lun"
                    If Mid(sender.name, 10, 3) = "Sta" Then
                        ' "timeLunchStart" is 14 characters, so "timeLunchStartMonday" gives
                        ' "pnlMonday"; "timeLunchFin" is 12, hence 13 below.
                        pnlDay = pnlTimes.Controls("pnl" + Mid(sender.name, 15))
                    Else
                        pnlDay = pnlTimes.Controls("pnl" + Mid(sender.name, 13))
                    End If
            End Select


            Dim timeStart As TimeEdit
            Dim timeFin As TimeEdit
            Dim timeLunchStart As TimeEdit
            Dim timeLunchFin As TimeEdit

            ' Stripping "pnl" from the panel name rebuilds each editor's name for that day.
            timeStart = pnlDay.Controls("timeStart" + Mid(pnlDay.Name, 4))
            timeFin = pnlDay.Controls("timeFin" + Mid(pnlDay.Name, 4))
            timeLunchStart = pnlDay.Controls("timeLunchStart" + Mid(pnlDay.Name, 4))
            timeLunchFin = pnlDay.Controls("timeLunchFin" + Mid(pnlDay.Name, 4))

            ' Example: start 09:00, finish 17:00, lunch 18:00 to 18:30 becomes lunch 17:00 to
            ' 17:00 after these steps.
            If timeFin.EditValue < timeStart.EditValue Then timeFin.EditValue = timeStart.EditValue
            If timeLunchFin.EditValue < timeLunchStart.EditValue Then timeLunchFin.EditValue = timeLunchStart.EditValue
            If timeLunchStart.EditValue > timeFin.EditValue Then timeLunchStart.EditValue = timeFin.EditValue
            If timeLunchStart.EditValue < timeStart.EditValue Then timeLunchStart.EditValue = timeStart.EditValue

            If timeLunchFin.EditValue > timeFin.EditValue Then timeLunchFin.EditValue = timeFin.EditValue

            bttnApplyChanges.Visible = True
            bttnCancel.Visible = True

        End If

        ' Runs even during loading or when the sender has no name.
        PopSchedFromTimes()

    End Sub

End Class
