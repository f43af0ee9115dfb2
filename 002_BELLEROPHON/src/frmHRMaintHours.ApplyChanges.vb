' Saves edits to weekly staff-hours templates, stored as agHRSTAFFHOURS rows with sSTAFFID '-1'
' and keyed by template description (sDESC) and week number (iWEEK), and renames templates.
' Applying first writes the week now on screen from the day checkboxes and time editors, then
' writes every other week held in myTempArray as Times objects; an unchecked day sets that day's
' four time columns to NULL. Every statement runs through ExecWithParams on the shared myExec
' command, so CommandText and Connection must be set before each call. Checkbox changes toggle a
' day's editors and, unless blnWeekChange is True, show Apply and Cancel; Cancel empties
' myTempArray and reloads.
Partial Public Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' OleDb placeholders are positional "?" marks, so the values must come in the same order as
    ''' the marks in CommandText. The collection is emptied before binding so that parameters from
    ''' an earlier statement cannot shift positions, and emptied again afterwards. Exceptions from
    ''' the query are not caught here and pass to the caller's Catch block.
    ''' </summary>
    Private Sub ExecWithParams(ByVal ParamArray values() As Object)
        myExec.Parameters.Clear()
        For Each value As Object In values
            ' A Nothing argument is sent as DBNull.Value, so it reaches the database as a NULL.
            myExec.Parameters.AddWithValue("?", If(value, DBNull.Value))
        Next
        Try
            myExec.ExecuteNonQuery()
        Finally
            ' Runs even when ExecuteNonQuery throws, so the next caller always starts with no
            ' parameters.
            myExec.Parameters.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the on-screen week and then the buffered weeks, one UPDATE per statement with no
    ''' enclosing transaction. The loop counters iAloop, iBloop and iCloop are form-level fields,
    ''' and CheckChanged also uses iCloop.
    ''' </summary>
    Private Sub bttnApplyChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnApplyChanges.Click
        Try

            Dim myWEEK As DevExpress.XtraEditors.TimeEdit
            Dim myCHK As DevExpress.XtraEditors.CheckEdit
            Dim myPANEL As DevExpress.XtraEditors.PanelControl
            'GO THROUGH EACH CHECKBOX
            For Me.iAloop = 0 To pnlChk.Controls.Count - 1 Step 1

                ' Only CheckEdit children of pnlChk are processed; any other control in the panel
                ' is skipped.
                If TypeOf pnlChk.Controls(iAloop) Is DevExpress.XtraEditors.CheckEdit Then
                    'GRAB THE CHECKBOX OBJECT
                    myCHK = CType(pnlChk.Controls(iAloop), DevExpress.XtraEditors.CheckEdit)
                    ' A checked day writes one UPDATE per time editor in its panel. An unchecked
                    ' day sends one UPDATE that nulls all four columns, e.g. chkSunday gives "Sun"
                    ' and so dSunSTART, dSunFIN, dSunLUNCHSTART and dSunLUNCHFIN.
                    If myCHK.Checked = True Then
                        'CHECKBOX IS CHECKED... PROCESS TIME
                        'GO THROUGH EACH DAY'S TIMES THAT CORRESPONDS TO THE CURRENT CHECKBOX
                        For Me.iBloop = 0 To pnlTimes.Controls.Count - 1 Step 1
                            ' Checkbox and panel are paired by name with the first three
                            ' characters dropped: Mid("chkMonday", 4) is "Monday", so the matching
                            ' panel must be named "pnlMonday".
                            If TypeOf pnlTimes.Controls(iBloop) Is DevExpress.XtraEditors.PanelControl And pnlTimes.Controls(iBloop).Name = "pnl" & Mid(myCHK.Name, 4) Then

                                'GRAB THE PANEL CONTROL
                                'GO THROUGH EACH TIME EDIT CONTROL
                                'UPDATE THE DATABASE WITH THE PROPER TIME
                                myPANEL = CType(pnlTimes.Controls(iBloop), DevExpress.XtraEditors.PanelControl)

                                For Me.iCloop = 0 To myPANEL.Controls.Count - 1 Step 1
                                    ' Only TimeEdit children send an UPDATE; labels and other
                                    ' controls in the day panel are ignored.
                                    If TypeOf myPANEL.Controls(iCloop) Is DevExpress.XtraEditors.TimeEdit Then
                                        myWEEK = CType(myPANEL.Controls(iCloop), DevExpress.XtraEditors.TimeEdit)

                                        ' Each editor name must be the field prefix plus the
                                        ' panel's day suffix, e.g. "timeLunchStart" & "Monday"
                                        ' gives "timeLunchStartMonday".
                                        Select Case myWEEK.Name
                                            Case "timeStart" & Mid(myPANEL.Name, 4)
                                                ' The column is "d", the first three letters of the
                                                ' day, then the field: Mid("pnlMonday", 4, 3) is
                                                ' "Mon", giving dMonSTART.
                                                myExecString = "UPDATE agHRSTAFFHOURS SET d" & Mid(myPANEL.Name, 4, 3).ToString & "START=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                                            Case "timeFin" & Mid(myPANEL.Name, 4)
                                                myExecString = "UPDATE agHRSTAFFHOURS SET d" & Mid(myPANEL.Name, 4, 3).ToString & "FIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                                            Case "timeLunchStart" & Mid(myPANEL.Name, 4)
                                                myExecString = "UPDATE agHRSTAFFHOURS SET d" & Mid(myPANEL.Name, 4, 3).ToString & "LUNCHSTART=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                                            Case "timeLunchFin" & Mid(myPANEL.Name, 4)
                                                myExecString = "UPDATE agHRSTAFFHOURS SET d" & Mid(myPANEL.Name, 4, 3).ToString & "LUNCHFIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                                        End Select
                                        myExec.CommandText = myExecString
                                        myExec.Connection = myDad.myOleConnection
                                        ' The arguments fill the three marks in order: time,
                                        ' template description, selected week. Only the time of
                                        ' day is sent, on a 24-hour clock, so 1:30 PM becomes
                                        ' "13:30:00". A Nothing EditValue converts to the default
                                        ' DateTime and is sent as "00:00:00".
                                        ExecWithParams(Format(CType(myWEEK.EditValue, DateTime), "HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, listWeek.SelectedValue)
                                    End If
                                Next
                            End If
                        Next
                    Else
                        'CHECKBOX IS NOT CHECKED, SET THE TIMES TO NULL
                        myExecString = "UPDATE agHRSTAFFHOURS SET d" & Mid(myCHK.Name, 4, 3) & "START=NULL, d" & Mid(myCHK.Name, 4, 3) & "FIN=NULL, d" & Mid(myCHK.Name, 4, 3) & "LUNCHSTART=NULL, d" & Mid(myCHK.Name, 4, 3) & "LUNCHFIN=NULL  WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ' No time is bound here, so only the sDESC and iWEEK marks are filled, in
                        ' that order.
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, listWeek.SelectedValue)
                    End If
                End If
            Next
            ' Second pass over weeks edited earlier and kept in myTempArray. Each entry whose week
            ' differs from the selected one produces seven UPDATEs, one per day from Monday to
            ' Sunday.
            For Me.iAloop = 0 To myTempArray.Count - 1 Step 1
                Dim myWeekTimes As Times
                ' An item that is not a Times object makes CType throw. The Catch block then shows
                ' the error, but every UPDATE already run in this click stays in the database.
                myWeekTimes = CType(myTempArray.Item(iAloop), Times)
                'If the week isn't the selected week, make updates at logic gates
                If myWeekTimes.Week <> listWeek.SelectedValue Then
                    If myWeekTimes.MonChk = True Then
                        myExecString = "UPDATE agHRSTAFFHOURS SET dMONSTART=?, dMONFIN=?, dMONLUNCHSTART=?, dMONLUNCHFIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ' Six values fill the marks in order: start, finish, lunch start, lunch
                        ' finish, sDESC, week. Times are sent as "MM/dd/yy HH:mm:ss", so the
                        ' two-digit date goes with them, and 5:45 PM appears as "17:45:00".
                        ExecWithParams(Format(CDate(myWeekTimes.MonStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.MonFin), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.MonLunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.MonLunFin), "MM/dd/yy HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    Else
                        myExecString = "UPDATE agHRSTAFFHOURS SET dMONSTART=NULL, dMONFIN=NULL, dMONLUNCHSTART=NULL, dMONLUNCHFIN=NULL  WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    End If
                    ' Tuesday through Sunday follow the same pattern as Monday; only the column
                    ' prefix and the Times members change.
                    If myWeekTimes.TueChk = True Then
                        myExecString = "UPDATE agHRSTAFFHOURS SET  dTUESTART=?, dTUEFIN=?, dTUELUNCHSTART=?, dTUELUNCHFIN=?  WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(Format(CDate(myWeekTimes.TueStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.TueFin), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.TueLunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.TueLunFin), "MM/dd/yy HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    Else
                        myExecString = "UPDATE agHRSTAFFHOURS SET  dTUESTART=NULL, dTUEFIN=NULL, dTUELUNCHSTART=NULL, dTUELUNCHFIN=NULL WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    End If
                    If myWeekTimes.WedChk = True Then
                        myExecString = "UPDATE agHRSTAFFHOURS SET dWEDSTART=?, dWEDFIN=?, dWEDLUNCHSTART=?, dWEDLUNCHFIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(Format(CDate(myWeekTimes.WedStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.WedFin), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.WedLunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.WedLunFin), "MM/dd/yy HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    Else
                        myExecString = "UPDATE agHRSTAFFHOURS SET dWEDSTART=NULL, dWEDFIN=NULL, dWEDLUNCHSTART=NULL, dWEDLUNCHFIN=NULL WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    End If
                    If myWeekTimes.ThurChk = True Then
                        myExecString = "UPDATE agHRSTAFFHOURS SET  dTHUSTART=?, dTHUFIN=?, dTHULUNCHSTART=?, dTHULUNCHFIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(Format(CDate(myWeekTimes.ThurStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.ThurFin), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.ThurLunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.ThurLunFin), "MM/dd/yy HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    Else
                        myExecString = "UPDATE agHRSTAFFHOURS SET  dTHUSTART=NULL, dTHUFIN=NULL, dTHULUNCHSTART=NULL, dTHULUNCHFIN=NULL WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    End If
                    If myWeekTimes.FriChk = True Then
                        myExecString = "UPDATE agHRSTAFFHOURS SET dFRISTART=?, dFRIFIN=?, dFRILUNCHSTART=?, dFRILUNCHFIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(Format(CDate(myWeekTimes.FriStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.FriFin), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.FriLunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.FriLunFin), "MM/dd/yy HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    Else
                        myExecString = "UPDATE agHRSTAFFHOURS SET dFRISTART=NULL, dFRIFIN=NULL, dFRILUNCHSTART=NULL, dFRILUNCHFIN=NULL WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    End If
                    If myWeekTimes.SatChk = True Then
                        myExecString = "UPDATE agHRSTAFFHOURS SET dSATSTART=?, dSATFIN=?, dSATLUNCHSTART=?, dSATLUNCHFIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(Format(CDate(myWeekTimes.SatStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.SatFin), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.SatLunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.SatLunFin), "MM/dd/yy HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    Else
                        myExecString = "UPDATE agHRSTAFFHOURS SET dSATSTART=NULL, dSATFIN=NULL, dSATLUNCHSTART=NULL, dSATLUNCHFIN=NULL WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    End If
                    ' Sunday is the last day written for each buffered week, after which the loop
                    ' moves to the next entry.
                    If myWeekTimes.SunChk = True Then
                        myExecString = "UPDATE agHRSTAFFHOURS SET dSUNSTART=?, dSUNFIN=?, dSUNLUNCHSTART=?, dSUNLUNCHFIN=? WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(Format(CDate(myWeekTimes.SunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.SunFin), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.SunLunStart), "MM/dd/yy HH:mm:ss"), Format(CDate(myWeekTimes.SunLunFin), "MM/dd/yy HH:mm:ss"), CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    Else
                        myExecString = "UPDATE agHRSTAFFHOURS SET dSUNSTART=NULL, dSUNFIN=NULL, dSUNLUNCHSTART=NULL, dSUNLUNCHFIN=NULL  WHERE sDESC=? AND iWEEK=? AND sSTAFFID='-1'"

                        ' As in every null branch, only the description and the buffered week are
                        ' bound.
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        ExecWithParams(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, myWeekTimes.Week)
                    End If
                End If
            Next
            'REMOVE THE APPLY AND CANCEL BUTTONS
            bttnApplyChanges.Visible = False
            ' The buttons are hidden only once every statement has succeeded; after an error they
            ' stay visible, so the user can apply again or cancel.
            bttnCancel.Visible = False
        Catch ex As Exception
            ' Reached by a failure in any statement, in a cast or in a control lookup. Statements
            ' that ran before the failure are not undone.
            cMsgBoxOK("OK", "There Was An Error Apllying The Changes", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for the seven day checkboxes, using late-bound sender.name and
    ''' sender.checked. The sender's name without its first three characters selects the day panel,
    ''' as in the apply handler.
    ''' </summary>
    Private Sub CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonday.CheckedChanged, chkTuesday.CheckedChanged, chkWednesday.CheckedChanged, chkThursday.CheckedChanged, chkFriday.CheckedChanged, chkSaturday.CheckedChanged, chkSunday.CheckedChanged
        For Me.iCloop = 0 To pnlTimes.Controls.Count - 1 Step 1

            If TypeOf pnlTimes.Controls(iCloop) Is DevExpress.XtraEditors.PanelControl And pnlTimes.Controls(iCloop).Name = "pnl" & Mid(CStr(sender.name), 4) Then
                For Me.iDloop = 0 To pnlTimes.Controls(iCloop).Controls.Count - 1 Step 1
                    ' Every child of the day panel follows the checkbox, not only the TimeEdits,
                    ' so unchecking disables the whole row.
                    pnlTimes.Controls(iCloop).Controls(iDloop).Enabled = sender.checked
                Next
            End If
        Next
        ' When blnWeekChange is True, a checkbox change does not show Apply and Cancel, so these
        ' changes are not treated as pending edits.
        If blnWeekChange = False Then
            bttnApplyChanges.Visible = True
            bttnCancel.Visible = True
        End If
        ' Called on every checkbox change, whatever the value of blnWeekChange.
        PopSchedFromTimes()
    End Sub

    Private Sub bttnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancel.Click
        ' The buffer is emptied before reloading so that no week edited before Cancel is written
        ' by a later Apply.
        myTempArray.Clear()
        'Clear all changes that were made
        PopSchedAndTimes()
        'REMOVE THE APPLY AND CANCEL BUTTONS
        bttnApplyChanges.Visible = False
        bttnCancel.Visible = False
    End Sub

    ''' <summary>
    ''' Renames a template. The UPDATE has no sSTAFFID or iWEEK filter, so it changes sDESC on every
    ''' row that holds the old description, not only the '-1' template rows.
    ''' </summary>
    Private Sub bttnEditName_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditName.ButtonClick
        Try
            ' Empty text returns without running a query, so a template name cannot be blanked
            ' this way.
            If String.IsNullOrEmpty(bttnEditName.Text) Then Exit Sub
            myExecString = "UPDATE agHRSTAFFHOURS SET sDESC=? WHERE sDESC=?"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            ' Marks are filled in the order new name, then old description from the selected row.
            ' The text box is cleared and the template list rebuilt only after the UPDATE
            ' succeeds.
            ExecWithParams(bttnEditName.Text, CType(listTemplate.SelectedItem, DataRowView).Item("sDESC"))
            bttnEditName.Text = ""
            PopTemplateList()
        Catch ex As Exception
            ' On failure the typed name stays in the box and the list is not rebuilt.
            cMsgBoxOK("OK", "There Was An Error Editing The Selected Template's Name", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter runs the same rename as the button. Both handlers hold their own copy of the
    ''' statement, so a change to one must be repeated in the other.
    ''' </summary>
    Private Sub bttnEditName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditName.KeyUp
        Try


            ' AndAlso means keys other than Enter, and Enter on empty text, do nothing.
            If e.KeyCode = Keys.Enter AndAlso Not String.IsNullOrEmpty(bttnEditName.Text) Then

                myExecString = "UPDATE agHRSTAFFHOURS SET sDESC=? WHERE sDESC=?"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                ExecWithParams(bttnEditName.Text, CType(listTemplate.SelectedItem, DataRowView).Item("sDESC"))
                bttnEditName.Text = ""
                ' Rebuilding the list shows the new name; the selection may move, depending on
                ' PopTemplateList.
                PopTemplateList()

            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Editing The Selected Template's Name", "Error", False, False)
        End Try
    End Sub

End Class
