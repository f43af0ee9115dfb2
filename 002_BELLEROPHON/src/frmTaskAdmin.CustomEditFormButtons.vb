' Handles the buttons of a custom appointment edit form that saves or deletes a row in the
' agAlerts table and writes an audit entry for each change that succeeds. btnUpdate_Click checks
' that both date boxes are filled and looks up the id of the selected priority through an ADODB
' recordset. It then calls updateAlert, which builds an UPDATE statement and runs it over the OLE
' DB connection. updateAlert reports failure only through the shared updateFailed field, which
' btnUpdate_Click reads straight after the call.
#Region " Imports "

Imports ADODB
Imports DevExpress.XtraScheduler

#End Region

Partial Public Class frmTaskAdmin
    Inherits DevExpress.XtraEditors.XtraForm


    Partial Public Class MyCustomEditForm : Inherits Form

        'The controls that represents the appointment fields in this editor
        Private updateFailed As Boolean

        ''' <summary>
        ''' The label is shown first so every outcome below can write its message into it, including
        ''' the early exits for empty dates.
        ''' </summary>
        Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
            lblUpdateMess.Visible = True
            If aptStartDate.Text = "" Then
                lblUpdateMess.Text = "You haven't entered a start date."
                Exit Sub
            End If
            ' The remind date box is the one reported to the user as the end date.
            If aptRemindDate.Text = "" Then
                lblUpdateMess.Text = "You haven't entered an end date."
                Exit Sub
            End If
            'This section looks up the table to get the priority id
            Dim rsCommon As New ADODB.Recordset
            Dim priorityid As Integer
            rsCommon.ActiveConnection = myDad.myConnection
            ' Apostrophes in the priority text are doubled, so a value such as it's is sent as
            ' it''s and the quoted literal stays intact.
            rsCommon.Open("Select sysPriorityID from agAlertPriority where Priority = '" & Replace(CStr(aptPriority.SelectedItem), "'", "''") & "'")
            ' At least one matching row must exist. MoveFirst on an empty recordset raises an
            ' error, so the handler stops here before any update runs.
            rsCommon.MoveFirst()
            priorityid = rsCommon.Fields(0).Value
            rsCommon.Close()
            'Update the alert, passing the ID of the row.
            updateAlert(apt.StatusId, priorityid)
            ' updateAlert sets this field to False before running its command and to True in its
            ' Catch block, so the value here reflects only this call.
            If updateFailed Then
                lblUpdateMess.Text = "The alert could not be updated."
                Exit Sub
            End If
            lblUpdateMess.Text = "The alert has been updated."
            ' After a successful save, the Update button is hidden and btnOK is added, so the only
            ' way left to act is to close the form.
            btnUpdate.Visible = False
            Me.Controls.Add(btnOK)
        End Sub
        Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
            Dim strDeleteRecord As String
            ' The delete runs only when the confirmation returns vbYes. Any other answer leaves
            ' the row untouched.
            If cMsgBox("Yes", "No", "Please confirm that you wish to delete this alert?", "Delete Alert", False, False) = vbYes Then


                ' The id is placed into the statement unquoted, so it is treated as a number.
                strDeleteRecord = "Delete From AgAlerts Where sysAlertID = " & apt.StatusId
                Dim DeleteCommand As New OleDb.OleDbCommand
                DeleteCommand.Connection = myDad.myOleConnection
                DeleteCommand.CommandText = strDeleteRecord
                Try
                    DeleteCommand.ExecuteScalar()
                    ' The audit runs only if ExecuteScalar did not throw. The form closes before
                    ' the confirmation box appears.
                    audit(myDad.UserId, "AgAlerts", "Delete", apt.StatusId, myDad)
                    Me.Close()
                    cMsgBoxOK("OK", "The alert entitled has now been deleted.", "Alert Deleted", False, True)
                Catch ex As Exception
                    cMsgBoxOK("OK", "There has been an error", "Delete Error", True, True)
                End Try
            End If

        End Sub
        Private Sub btnViewChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewChild.Click
            lblUpdateMess.Text = "View child tasks"
        End Sub
        Private Sub btnViewParent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewParent.Click
            lblUpdateMess.Text = "View parent tasks"
        End Sub
        Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
            Me.Close()
        End Sub

        ''' <summary>
        ''' Writes the notes, both dates, the priority id, the status and the subject in a single
        ''' statement against the row whose sysAlertID equals alertID.
        ''' </summary>
        Public Sub updateAlert(ByVal alertID As String, ByVal priorityid As Integer)
            ' changes to run update command rather than using a rs
            Dim sqlcommand As String
            Dim mSQL As String
            ' Added to include apostrophe into access field
            If InStr(aptDescription.Text, "'") <> 0 Then
                mSQL = Replace(aptDescription.Text, "'", "''")
            Else
                mSQL = aptDescription.Text
            End If
            Dim rsUpdateAlert As New OleDb.OleDbCommand()

            ' Both dates are written as quoted text in month/day/year order with 24-hour time, for
            ' example 07/04/2021 9:05.
            sqlcommand = "Update agAlerts SET sNOTES = '" & mSQL _
                        & "', StartDate = '" & Format(aptStartDate.Value, "MM/dd/yyyy H:mm") _
                        & "', dRemindDate = '" & Format(aptRemindDate.Value, "MM/dd/yyyy H:mm") _
                        & "', " _
                        & "Priority = " & priorityid & ", Status = '" & Replace(CStr(aptStatus.SelectedItem), "'", "''") _
                        & "', Subject = '" & Replace(aptSubject.Text, "'", "''") & "'"
            sqlcommand = sqlcommand & "WHERE(sysAlertID = " & alertID & ")"

            rsUpdateAlert.CommandText = sqlcommand
            rsUpdateAlert.Connection = myDad.myOleConnection
            updateFailed = False
            Try
                rsUpdateAlert.ExecuteScalar()
                ' alertID must convert to an Integer for the audit. If the conversion throws, the
                ' catch below marks the call as failed.
                audit(myDad.UserId, "agAlerts", "Update", CInt(alertID), myDad)
            Catch ex As Exception
                cMsgBoxOK("OK", "There has been an Error", "Error", True, True)
                updateFailed = True
            End Try
        End Sub
    End Class

End Class
