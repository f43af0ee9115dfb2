' Keeps a cache of one week's start, finish and lunch times per week number, and moves them
' between the day editors and that cache as the user switches weeks. The same code adds and
' removes hour templates and their numbered weeks directly in agHRSTAFFHOURS, as rows whose
' sSTAFFID is '-1' and whose sDESC is the template name. Week handlers read and write the shared
' fields myWeek, myTempArray and blnLoading. Each template change clears the cache and resets
' myWeek to 1, because cached weeks carry no template name. blnLoading is set around programmatic
' list and editor changes so that the week handler does not treat them as user edits.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress
Imports DevExpress.XtraEditors
Partial Public Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' On a week change, this first saves the editors into the cache entry for the week still held
    ''' in myWeek, and adds an entry if none exists. It then refills the editors from the newly
    ''' selected week's cached entry, if one exists, and only after that moves myWeek to the new
    ''' week. Reading myWeek before it is updated is what ties the old editor values to the old
    ''' week.
    ''' </summary>
    Private Sub listWeek_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listWeek.SelectedIndexChanged
        Dim myTempTime As Times
        If Not blnLoading Then
            Dim blnAlreadyAny As Boolean
            ' blnWeekChange stays True for the whole handler and is cleared at its end, so other
            ' code can tell that a week switch is under way.
            blnWeekChange = True
            iAloop = 0
            blnAlreadyAny = False
            For iAloop = 0 To myTempArray.Count - 1
                ' Every entry whose Week matches is overwritten, so duplicate entries for one week
                ' all end up holding the same editor values.
                With CType(myTempArray.Item(iAloop), Times)
                    If .Week = myWeek Then

                        myTempTime = CType(myTempArray.Item(iAloop), Times)

                        myTempTime.MonChk = chkMonday.Checked
                        myTempTime.MonStart = CDate(timeStartMonday.EditValue)
                        myTempTime.MonFin = CDate(timeFinMonday.EditValue)
                        myTempTime.MonLunStart = CDate(timeLunchStartMonday.EditValue)
                        myTempTime.MonLunFin = CDate(timeLunchFinMonday.EditValue)

                        myTempTime.TueChk = chkTuesday.Checked
                        myTempTime.TueStart = CDate(timeStartTuesday.EditValue)
                        myTempTime.TueFin = CDate(timeFinTuesday.EditValue)
                        myTempTime.TueLunStart = CDate(timeLunchStartTuesday.EditValue)
                        myTempTime.TueLunFin = CDate(timeLunchFinTuesday.EditValue)

                        myTempTime.WedChk = chkWednesday.Checked
                        myTempTime.WedStart = CDate(timeStartWednesday.EditValue)
                        myTempTime.WedFin = CDate(timeFinWednesday.EditValue)
                        myTempTime.WedLunStart = CDate(timeLunchStartWednesday.EditValue)
                        myTempTime.WedLunFin = CDate(timeLunchFinWednesday.EditValue)

                        myTempTime.ThurChk = chkThursday.Checked
                        myTempTime.ThurStart = CDate(timeStartThursday.EditValue)
                        myTempTime.ThurFin = CDate(timeFinThursday.EditValue)
                        myTempTime.ThurLunStart = CDate(timeLunchStartThursday.EditValue)
                        myTempTime.ThurLunFin = CDate(timeLunchFinThursday.EditValue)

                        myTempTime.FriChk = chkFriday.Checked
                        myTempTime.FriStart = CDate(timeStartFriday.EditValue)
                        myTempTime.FriFin = CDate(timeFinFriday.EditValue)
                        myTempTime.FriLunStart = CDate(timeLunchStartFriday.EditValue)
                        myTempTime.FriLunFin = CDate(timeLunchFinFriday.EditValue)

                        myTempTime.SatChk = chkSaturday.Checked
                        myTempTime.SatStart = CDate(timeStartSaturday.EditValue)
                        myTempTime.SatFin = CDate(timeFinSaturday.EditValue)
                        myTempTime.SatLunStart = CDate(timeLunchStartSaturday.EditValue)
                        myTempTime.SatLunFin = CDate(timeLunchFinSaturday.EditValue)

                        myTempTime.SunChk = chkSunday.Checked
                        myTempTime.SunStart = CDate(timeStartSunday.EditValue)
                        myTempTime.SunFin = CDate(timeFinSunday.EditValue)
                        myTempTime.SunLunStart = CDate(timeLunchStartSunday.EditValue)
                        myTempTime.SunLunFin = CDate(timeLunchFinSunday.EditValue)

                        ' The updated value is stored back into the list slot, so the write lands
                        ' in the cache whether Times is copied on read or not.
                        myTempArray.Item(iAloop) = myTempTime

                        blnAlreadyAny = True

                    End If
                End With
            Next iAloop
            Dim myTIme As Times
            ' The first time a week is left, it gets a new cache entry. For example, going from
            ' week 1 to week 2 with an empty cache adds a week 1 entry holding the current editor
            ' values.
            If Not blnAlreadyAny Then
                myTIme = New Times
                myTIme.Week = myWeek

                myTIme.MonChk = chkMonday.Checked
                myTIme.MonStart = CDate(timeStartMonday.EditValue)
                myTIme.MonFin = CDate(timeFinMonday.EditValue)
                myTIme.MonLunStart = CDate(timeLunchStartMonday.EditValue)
                myTIme.MonLunFin = CDate(timeLunchFinMonday.EditValue)

                myTIme.TueChk = chkTuesday.Checked
                myTIme.TueStart = CDate(timeStartTuesday.EditValue)
                myTIme.TueFin = CDate(timeFinTuesday.EditValue)
                myTIme.TueLunStart = CDate(timeLunchStartTuesday.EditValue)
                myTIme.TueLunFin = CDate(timeLunchFinTuesday.EditValue)

                myTIme.WedChk = chkWednesday.Checked
                myTIme.WedStart = CDate(timeStartWednesday.EditValue)
                myTIme.WedFin = CDate(timeFinWednesday.EditValue)
                myTIme.WedLunStart = CDate(timeLunchStartWednesday.EditValue)
                myTIme.WedLunFin = CDate(timeLunchFinWednesday.EditValue)

                myTIme.ThurChk = chkThursday.Checked
                myTIme.ThurStart = CDate(timeStartThursday.EditValue)
                myTIme.ThurFin = CDate(timeFinThursday.EditValue)
                myTIme.ThurLunStart = CDate(timeLunchStartThursday.EditValue)
                myTIme.ThurLunFin = CDate(timeLunchFinThursday.EditValue)

                myTIme.FriChk = chkFriday.Checked
                myTIme.FriStart = CDate(timeStartFriday.EditValue)
                myTIme.FriFin = CDate(timeFinFriday.EditValue)
                myTIme.FriLunStart = CDate(timeLunchStartFriday.EditValue)
                myTIme.FriLunFin = CDate(timeLunchFinFriday.EditValue)

                myTIme.SatChk = chkSaturday.Checked
                myTIme.SatStart = CDate(timeStartSaturday.EditValue)
                myTIme.SatFin = CDate(timeFinSaturday.EditValue)
                myTIme.SatLunStart = CDate(timeLunchStartSaturday.EditValue)
                myTIme.SatLunFin = CDate(timeLunchFinSaturday.EditValue)

                myTIme.SunChk = chkSunday.Checked
                myTIme.SunStart = CDate(timeStartSunday.EditValue)
                myTIme.SunFin = CDate(timeFinSunday.EditValue)
                myTIme.SunLunStart = CDate(timeLunchStartSunday.EditValue)
                myTIme.SunLunFin = CDate(timeLunchFinSunday.EditValue)

                myTempArray.Add(myTIme)

            End If
            ' The flag is reused here to record whether the newly selected week has a cached
            ' entry.
            blnAlreadyAny = False
            If Not listWeek.SelectedValue Is Nothing Then
                For iAloop = 0 To myTempArray.Count - 1
                    With CType(myTempArray.Item(iAloop), Times)
                        ' SelectedValue is parsed through its string form, so it must hold a
                        ' number. Otherwise CDbl throws, and no Try catches it here.
                        If .Week = CDbl(listWeek.SelectedValue.ToString) Then
                            blnAlreadyAny = True
                            ' This local is a Times and shadows the myWeek week-number field, but
                            ' only inside this If block. The assignment further down still sets
                            ' the field.
                            Dim myWeek As Times

                            myWeek = CType(myTempArray.Item(iAloop), Times)
                            ' blnLoading is held True while the editors are refilled, so that any
                            ' handler checking it skips work during the refill.
                            blnLoading = True

                            chkMonday.Checked = myWeek.MonChk
                            timeStartMonday.EditValue = myWeek.MonStart
                            timeFinMonday.EditValue = myWeek.MonFin
                            timeLunchStartMonday.EditValue = myWeek.MonLunStart
                            timeLunchFinMonday.EditValue = myWeek.MonLunFin

                            chkTuesday.Checked = myWeek.TueChk
                            timeStartTuesday.EditValue = myWeek.TueStart
                            timeFinTuesday.EditValue = myWeek.TueFin
                            timeLunchStartTuesday.EditValue = myWeek.TueLunStart
                            timeLunchFinTuesday.EditValue = myWeek.TueLunFin

                            chkWednesday.Checked = myWeek.WedChk
                            timeStartWednesday.EditValue = myWeek.WedStart
                            timeFinWednesday.EditValue = myWeek.WedFin
                            timeLunchStartWednesday.EditValue = myWeek.WedLunStart
                            timeLunchFinWednesday.EditValue = myWeek.WedLunFin

                            chkThursday.Checked = myWeek.ThurChk
                            timeStartThursday.EditValue = myWeek.ThurStart
                            timeFinThursday.EditValue = myWeek.ThurFin
                            timeLunchStartThursday.EditValue = myWeek.ThurLunStart
                            timeLunchFinThursday.EditValue = myWeek.ThurLunFin

                            chkFriday.Checked = myWeek.FriChk
                            timeStartFriday.EditValue = myWeek.FriStart
                            timeFinFriday.EditValue = myWeek.FriFin
                            timeLunchStartFriday.EditValue = myWeek.FriLunStart
                            timeLunchFinFriday.EditValue = myWeek.FriLunFin

                            chkSaturday.Checked = myWeek.SatChk
                            timeStartSaturday.EditValue = myWeek.SatStart
                            timeFinSaturday.EditValue = myWeek.SatFin
                            timeLunchStartSaturday.EditValue = myWeek.SatLunStart
                            timeLunchFinSaturday.EditValue = myWeek.SatLunFin

                            chkSunday.Checked = myWeek.SunChk
                            timeStartSunday.EditValue = myWeek.SunStart
                            timeFinSunday.EditValue = myWeek.SunFin
                            timeLunchStartSunday.EditValue = myWeek.SunLunStart
                            timeLunchFinSunday.EditValue = myWeek.SunLunFin

                            blnLoading = False
                        End If
                    End With
                Next iAloop
            End If
            ' A week with no cached entry is built by PopSchedAndTimes. A cached week instead goes
            ' to PopSchedFromTimes, which uses the values just placed in the editors.
            If Not blnAlreadyAny Then
                PopSchedAndTimes()
            Else
                PopSchedFromTimes()
            End If

            ' myWeek now names the shown week, so the next change saves the editors under it. With
            ' nothing selected, it keeps the old week.
            If Not listWeek.SelectedValue Is Nothing Then
                myWeek = CInt(listWeek.SelectedValue)
            End If

            blnWeekChange = False
        End If
    End Sub

    ''' <summary>
    ''' Fills listWeek with the selected template's distinct week numbers in ascending order.
    ''' Nothing happens when no template is selected. bttnAddWeek_Click and the renumbering in
    ''' bttnRemoveWeek_Click rely on this order and on the list count.
    ''' </summary>
    Private Sub PopWeekList()
        Dim myRX As ADODB.Recordset
        If listTemplate.SelectedIndex >= 0 Then
            listWeek.Items.Clear()
            ' Single quotes in the template name are doubled before it is placed in the SQL text,
            ' so a name such as O'Brien stays one string literal.
            mySQLString = "SELECT DISTINCT iWEEK FROM agHRSTAFFHOURS WHERE sSTAFFID='-1' AND sDESC='" & Replace(CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString, "'", "''") & "' ORDER BY iWEEK"
            myRX = New ADODB.Recordset
            myRX.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            ' A keyset cursor reports a real RecordCount, so an empty result skips the loop, and
            ' the list stays cleared.
            If myRX.RecordCount > 0 Then
                While Not myRX.EOF
                    listWeek.Items.Add(myRX.Fields("iWEEK").Value)
                    myRX.MoveNext()
                End While
            End If
            myRX.Close()
        End If
    End Sub

    ''' <summary>
    ''' After a confirmed delete of the selected week, the remaining weeks are renumbered so they
    ''' run 1, 2, 3 without gaps. The cache is then reset and the view returns to week 1. Any
    ''' exception along the way ends in one generic error message.
    ''' </summary>
    Private Sub bttnRemoveWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveWeek.Click
        Try
            Dim myres As Double
            If listWeek.SelectedIndex >= 0 Then
                myres = s3GBCode.cMsgBox("Yes", "No", "Remove Selected Week?", "Remove Week", False, False)
                ' Only a result of 1 from the two-button prompt is treated as confirmation. Any
                ' other value leaves the data untouched.
                If myres = 1 Then
                    ' The week number is concatenated into the SQL, while the template name is
                    ' bound to the ? placeholder by the one positional parameter added below.
                    myExecString = "DELETE FROM agHRSTAFFHOURS WHERE sDESC=? AND iWEEK=" & listWeek.SelectedValue.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("@sDESC", listTemplate.SelectedValue("sDESC").ToString)
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()
                    PopWeekList()
                    ' This walks the freshly reloaded ascending list and moves each week to its
                    ' position plus one. For example, after removing week 2 from 1, 2, 3, 4, the
                    ' list reads 1, 3, 4, so 3 becomes 2 and 4 becomes 3. Each target number is
                    ' already free when it is written.
                    For iAloop = 0 To listWeek.Items.Count - 1
                        If CDbl(listWeek.Items(iAloop).ToString) <> iAloop + 1 Then
                            myExecString = "UPDATE agHRSTAFFHOURS SET iWEEK=" & (iAloop + 1).ToString & " WHERE sDESC=? AND iWEEK=" & listWeek.Items(iAloop).ToString
                            myExec.CommandText = myExecString
                            myExec.Connection = myDad.myOleConnection
                            myExec.Parameters.Clear()
                            myExec.Parameters.AddWithValue("@sDESC", listTemplate.SelectedValue("sDESC").ToString)
                            myExec.ExecuteNonQuery()
                            myExec.Parameters.Clear()
                        End If
                    Next iAloop
                    ' The list is read again so that it shows the renumbered weeks rather than the
                    ' old gaps.
                    PopWeekList()
                    ' The cache is keyed only by week number, so it is cleared once the weeks are
                    ' renumbered, and the editors start again from week 1, selected while
                    ' blnLoading keeps the removed week's times out of the cache.
                    myTempArray.Clear()
                    blnLoading = True
                    listWeek.SelectedIndex = 0
                    PopSchedAndTimes()
                    myWeek = 1
                End If
            End If
        Catch myException As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Removing The Selected Week", "Error", False, False)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Adds an empty week row numbered one past the current list count, which relies on weeks
    ''' already running 1..n. For example, three listed weeks give a new week 4. The list is then
    ''' refreshed.
    ''' </summary>
    Private Sub bttnAddWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAddWeek.Click
        Try
            ' The row key comes from s3GBCode.GetNewSeed, and sSTAFFID '-1' marks the row as
            ' template data rather than a staff member's hours.
            myExecString = "INSERT INTO agHRSTAFFHOURS (SYSHRSTAFFHOURS, sSTAFFID, iWEEK, sDESC) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",'-1'," & (listWeek.Items.Count + 1).ToString & ",?)"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("@sDESC", CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString)
            myExec.ExecuteNonQuery()
            myExec.Parameters.Clear()
            PopWeekList()
        Catch myException As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The New Week", "Error", False, False)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Cache entries carry only a week number, so they are discarded on a template switch. This
    ''' stops one template's weeks from being saved over another's.
    ''' </summary>
    Private Sub listTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listTemplate.SelectedIndexChanged
        If Not blnLoading Then
            myTempArray.Clear()
            PopSchedAndTimes()
            PopWeekList()
            ' myWeek is reset to 1 so that the next week change saves the editors under week 1 of
            ' the new template.
            myWeek = 1
        End If
    End Sub
    ''' <summary>
    ''' Deletes every template row sharing the selected name, across all weeks, then refreshes the
    ''' template list. With nothing selected, the CType result is Nothing, so reading Item throws
    ''' and the catch shows the error message.
    ''' </summary>
    Private Sub bttnRemoveTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveTemplate.Click
        Try
            Dim myres As Double
            myres = s3GBCode.cMsgBox("Yes", "No", "Permanently Remove The Selected Template?", "Remove Template", False, False)
            If myres = 1 Then
                myExecString = "DELETE FROM agHRSTAFFHOURS WHERE sDESC=? AND sSTAFFID='-1'"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("@sDESC", CType(listTemplate.SelectedValue, DataRowView).Item("sDESC").ToString)
                myExec.ExecuteNonQuery()
                myExec.Parameters.Clear()
                PopTemplateList()
            End If
        Catch myException As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Removing The Selected Template", "Error", False, False)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Creates a template by inserting its week 1 row, since a template exists only as rows sharing
    ''' one sDESC. Names are not checked against existing templates. A repeated name adds another
    ''' week 1 row under that sDESC, which the DISTINCT query in PopWeekList shows as the single
    ''' existing week 1.
    ''' </summary>
    Private Sub bttnEditAdd_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bttnEditAdd.ButtonClick
        Try
            ' Both the empty text and the prompt text "Add New Template" count as no name. And
            ' evaluates both tests, which is harmless here.
            If bttnEditAdd.Text <> "" And bttnEditAdd.Text <> "Add New Template" Then
                myExecString = "INSERT INTO agHRSTAFFHOURS (SYSHRSTAFFHOURS,sSTAFFID, iWEEK, sDESC) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",'-1',1,?)"
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("@sDESC", bttnEditAdd.Text)
                myExec.ExecuteNonQuery()
                myExec.Parameters.Clear()
                PopTemplateList()
            Else
                s3GBCode.cMsgBoxOK("OK", "Please Enter A Template Name", "Error", False, False)
            End If
        Catch myException As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The New Template", "Error", False, False)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Enter in the name box runs the same insert and the same checks as the editor's
    ''' button.
    ''' </summary>
    Private Sub bttnEditAdd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bttnEditAdd.KeyUp
        If e.KeyCode = Keys.Enter Then
            Try
                If bttnEditAdd.Text <> "" And bttnEditAdd.Text <> "Add New Template" Then
                    myExecString = "INSERT INTO agHRSTAFFHOURS (SYSHRSTAFFHOURS,sSTAFFID, iWEEK, sDESC) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",'-1',1,?)"
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("@sDESC", bttnEditAdd.Text)
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()
                    PopTemplateList()
                Else
                    s3GBCode.cMsgBoxOK("OK", "Please Enter A Template Name", "Error", False, False)
                End If
            Catch myException As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The New Template", "Error", False, False)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' All three lists and editors are filled while blnLoading is True, so change handlers that
    ''' check it skip their cache writes during startup.
    ''' </summary>
    Private Sub frmHRMaintHours_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnLoading = True
        PopTemplateList()
        PopWeekList()
        PopSchedAndTimes()
        blnLoading = False
        ' This runs only after blnLoading is cleared, so it sees the form in its normal,
        ' non-loading state.
        PopSchedFromTimes()
    End Sub

End Class
