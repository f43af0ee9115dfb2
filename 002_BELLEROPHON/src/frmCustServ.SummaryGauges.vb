' Summary-tab gauges for the current department, plus handlers for the ribbon's sub-type list,
' customer filter and date-range pickers. LoadSummary runs a series of COUNT queries on the shared
' myExec command, all scoped to myDeptID, and most of them narrowed by the period chosen in
' radioSummary. It writes each result straight into a gauge, and changing that radio group re-runs
' it. The date handlers validate the picked range and then push it into the frmCustServManagement
' page hosted on the selected tab, calling its RefreshDates to apply it.
#Region " Imports "

Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports IDAutomation.NetAssembly
Imports s3GeneralBellerophon.s3CrystalReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports System.Globalization.CultureInfo
Imports ADODB
Imports DevExpress.XtraCharts
Imports s3GeneralBellerophon.cDates
Imports s3GeneralBellerophon.clsText
Imports DevExpress.XtraGauges
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

#End Region

Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Queries run one after another, and each result is written to its gauge at once. If a query
    ''' fails, the earlier gauges already show new values, the later ones keep their old values, and
    ''' one generic message is shown.
    ''' </summary>
    Private Sub LoadSummary()

        Try
            Dim iMaxValue As Object
            Dim sSearchString As String = ""
            ' Rebuilds one DATETIME per job in SQL from two columns: the date parts come from
            ' dLASTDATE and the time parts from dLASTTIME. The day/month-name/year text is cast
            ' back to DATETIME so that period bounds can be compared against it.
            Dim myField As String = "CAST(DATENAME(day,agHELPDESKJOBS.dLASTDATE) + '/' + DATENAME(month,agHELPDESKJOBS.dLASTDATE) + '/' + DATENAME(year,agHELPDESKJOBS.dLASTDATE) + ' ' + DATENAME(hour,agHELPDESKJOBS.dLASTTIME) + ':' + DATENAME(minute,agHELPDESKJOBS.dLASTTIME) + ':' + DATENAME(second,agHELPDESKJOBS.dLASTTIME)  AS DATETIME)"

            '==================Set Search string================================
            Select Case radioSummary.SelectedIndex - 1
                ' SelectedIndex is shifted down by one, so radio index 1 maps to the current
                ' month, 2 to the previous month, 3 to this year and 4 to last year. Index 0, or
                ' any other value, leaves sSearchString empty, and then the job counts cover all
                ' dates.
                Case 0
                    ' Bounds are written month-first. The lower bound is the first of the current
                    ' month. The upper bound, which excludes its own value, uses the month, day
                    ' count and year of tomorrow's date.
                    sSearchString = " AND " & myField & ">='" & Now.Month.ToString & "/01/" & Now.Year.ToString & "' AND " & myField & "<'" & Now.AddDays(1).Month.ToString & "/" & Date.DaysInMonth(Now.AddDays(1).Year, Now.AddDays(1).Month).ToString & "/" & Now.AddDays(1).Year.ToString & "'"
                Case 1
                    ' Previous calendar month. For example, on 15 March 2024 this yields >=
                    ' '2/01/2024' and < '3/01/2024'. AddMonths(-1) also carries the year back
                    ' correctly in January.
                    sSearchString = " AND " & myField & ">='" & Now.AddMonths(-1).Month.ToString & "/01/" & Now.AddMonths(-1).Year.ToString & "' AND " & myField & "<'" & Now.Month.ToString & "/01/" & Now.Year.ToString & "'"
                Case 2
                    ' Whole current year: from 1 January of this year up to, but not including, 1
                    ' January of next year.
                    sSearchString = " AND " & myField & ">='01/01/" & Now.Year.ToString & "' AND " & myField & "<'01/01/" & Now.AddYears(1).Year.ToString & "'"
                Case 3
                    sSearchString = " AND " & myField & ">='01/01/" & Now.AddYears(-1).Year.ToString & "' AND " & myField & "<'01/01/" & Now.Year.ToString & "'"
            End Select
            '====================================================================================================
            '=======================================Get Total====================================================
            Dim sSQLSTring As String = ""
            ' Every job query repeats the same department filter and appends the same period
            ' clause, so all the gauges describe the same set of jobs.
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS WHERE iDEPTID=" & myDeptID.ToString & sSearchString
            ' myExec is reused for every query, and both its text and its connection are reset
            ' before each call. ExecuteScalar returns an Object that is converted implicitly to
            ' String here.
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sTotal As String = myExec.ExecuteScalar
            gaugeTotal.Text = sTotal
            '====================================================================================================
            '=======================================Get Total Open===============================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS=agHELPDESKSTATUS.SYSHELPDESKSTATUS WHERE iDEPTID=" & myDeptID.ToString & "  AND agHELPDESKSTATUS.sSTATUS='OPEN'" & sSearchString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sOpen As String = myExec.ExecuteScalar
            gaugeOpen.Text = sOpen
            '====================================================================================================
            '=======================================Get Total Completed==========================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS=agHELPDESKSTATUS.SYSHELPDESKSTATUS WHERE iDEPTID=" & myDeptID.ToString & "  AND agHELPDESKSTATUS.sSTATUS='COMPLETED'" & sSearchString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sComplete As String = myExec.ExecuteScalar
            gaugeComplete.Text = sComplete
            '====================================================================================================
            '=======================================Get Total USERS==============================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKUSERS) FROM agHELPDESKUSERS WHERE iDEPTID=" & myDeptID.ToString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sUsers As String = myExec.ExecuteScalar
            gaugeUsers.Text = sUsers
            '====================================================================================================
            '=======================================Get Logged in Users==========================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKUSERS) AS MYCOUNT FROM agHELPDESKUSERS WHERE ((SELECT TOP (1) s3USERMOVEMENTS.STATUS FROM s3USERMOVEMENTS LEFT OUTER JOIN agHELPDESKUSERS AS agHELPDESKUSERS_1 ON s3USERMOVEMENTS.USERID = agHELPDESKUSERS_1.iUSERID WHERE(agHELPDESKUSERS.SYSHELPDESKUSERS = agHELPDESKUSERS_1.SYSHELPDESKUSERS) ORDER BY s3USERMOVEMENTS.SYSID DESC) = 'LOGIN' AND agHELPDESKUSERS.iDEPTID=" & myDeptID.ToString & ")"
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sUsersLoggedIn As String = myExec.ExecuteScalar
            gaugeUsersLoggedIn.Text = sUsersLoggedIn
            '====================================================================================================

            '=======================================Get Max Overdue==============================================
            sSQLSTring = "SELECT iOVERDUEGAUGEMAX FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            ' If the department has no maintenance row, ExecuteScalar returns Nothing and both
            ' scales keep their current maximum. A row holding NULL falls back to a maximum of 30.
            iMaxValue = myExec.ExecuteScalar
            If Not iMaxValue Is Nothing Then
                If iMaxValue Is DBNull.Value Then iMaxValue = 30
                ' Both scales of the overdue gauge share the same maximum, so the value drawn on
                ' scale 0 stays aligned with scale 1.
                CType(gaugeOverdue.Scales.Item(0), LinearScale).MaxValue = iMaxValue
                CType(gaugeOverdue.Scales.Item(1), LinearScale).MaxValue = iMaxValue
            End If
            '====================================================================================================
            '=======================================Get Total Overdue============================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS=agHELPDESKSTATUS.SYSHELPDESKSTATUS WHERE iDEPTID=" & myDeptID.ToString & "  AND agHELPDESKSTATUS.sSTATUS='OPEN' AND agHELPDESKJOBS.dESTCOMPDATE<='" & Format(Now, cnstDTBINFORMAT & " HH:mm:ss") & "'" & sSearchString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sOverdue As String = myExec.ExecuteScalar
            ' Only scale 0 receives the count. Scale 1 was given just the shared maximum above.
            CType(gaugeOverdue.Scales.Item(0), LinearScale).Value = sOverdue
            '====================================================================================================
            '=======================================Set On Time Gauge============================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS=agHELPDESKSTATUS.SYSHELPDESKSTATUS WHERE iDEPTID=" & myDeptID.ToString & "  AND agHELPDESKSTATUS.sSTATUS='COMPLETED'  AND CAST(DATENAME(day,agHELPDESKJOBS.dLASTDATE) + '/' + DATENAME(month,agHELPDESKJOBS.dLASTDATE) + '/' + DATENAME(year,agHELPDESKJOBS.dLASTDATE) + ' ' + DATENAME(hour,agHELPDESKJOBS.dLASTTIME) + ':' + DATENAME(minute,agHELPDESKJOBS.dLASTTIME) + ':' + DATENAME(second,agHELPDESKJOBS.dLASTTIME)  AS DATETIME) <=agHELPDESKJOBS.dESTCOMPDATE" & sSearchString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sOnTime As String = myExec.ExecuteScalar
            Dim iOnTimeCount As Integer
            ' This depends on gaugeComplete.Text having been set earlier in this same call, so the
            ' completed query must stay above this block. The strings are converted to numbers
            ' implicitly.
            If Not sOnTime = 0 And Not gaugeComplete.Text = 0 Then
                ' The result is a percentage of completed jobs, rounded up. For example, 7 on time
                ' out of 9 completed gives 77.8, which becomes 78.
                iOnTimeCount = Math.Ceiling(sOnTime / gaugeComplete.Text * 100)
            Else
                ' If there are no on-time jobs or no completed jobs, the gauge shows 100 rather
                ' than dividing by zero. This means 0 on time out of 5 completed also shows 100.
                iOnTimeCount = 100
            End If
            CType(gaugeOnTime.Scales.Item(0), ArcScale).Value = iOnTimeCount
            '====================================================================================================
            '=======================================Get Cancelled Jobs===========================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS=agHELPDESKSTATUS.SYSHELPDESKSTATUS WHERE iDEPTID=" & myDeptID.ToString & "  AND agHELPDESKSTATUS.sSTATUS='CANCELLED'" & sSearchString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sCancelled As String = myExec.ExecuteScalar
            gaugeCancelled.Text = sCancelled
            '====================================================================================================
            '=======================================Get Being Actioned===========================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS=agHELPDESKSTATUS.SYSHELPDESKSTATUS WHERE iDEPTID=" & myDeptID.ToString & "  AND agHELPDESKSTATUS.sSTATUS='BEING ACTIONED'" & sSearchString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sActioned As String = myExec.ExecuteScalar
            gaugeActioned.Text = sActioned
            '====================================================================================================
            '=======================================Get Being Monitored==========================================
            sSQLSTring = "SELECT COUNT(SYSHELPDESKJOBS) FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS=agHELPDESKSTATUS.SYSHELPDESKSTATUS WHERE iDEPTID=" & myDeptID.ToString & "  AND agHELPDESKSTATUS.sSTATUS='BEING MONITORED'" & sSearchString
            myExec.CommandText = sSQLSTring
            myExec.Connection = myDad.myOleConnection
            Dim sMonitored As String = myExec.ExecuteScalar
            gaugeMonitored.Text = sMonitored
            '====================================================================================================

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error loading the summary.", "Error", False, False)
        End Try

    End Sub

    Private Sub radioSummary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioSummary.SelectedIndexChanged

        ' Each change of period reruns every query, including the ones that ignore the period.
        LoadSummary()

    End Sub

    Private Sub tpSummary_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles tpSummary.Paint

    End Sub

    ''' <summary>
    ''' Fills the sub-type drop-down with the descriptions of the sub-types under the main type
    ''' myType for this department, each time the editor is about to open.
    ''' </summary>
    Private Sub comboboxTypeItem_ShowingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemCancelEventArgs) Handles comboboxTypeItem.ShowingEditor

        Try
            Dim oRs As New Recordset
            mySQLString = "SELECT     agHELPDESKSUB.sDESC AS SUBTYPE FROM agHELPDESKSUB LEFT OUTER JOIN agHELPDESKMAIN ON agHELPDESKSUB.iMAINID = agHELPDESKMAIN.SYSHELPDESKMAIN WHERE agHELPDESKMAIN.iDEPTID = " & myDeptID.ToString & " AND agHELPDESKMAIN.SYSHELPDESKMAIN=" & myType.ToString
            ' A keyset cursor is used so that RecordCount reports a real count before the loop
            ' runs.
            oRs.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If oRs.RecordCount > 0 Then
                oRs.MoveFirst()
                Do While Not oRs.EOF

                    ' Contains stops the same description from being added again when the editor
                    ' reopens. This method only adds items, so entries loaded earlier stay in the
                    ' list.
                    If Not repositorySubItem.Items.Contains(oRs.Fields("SUBTYPE").Value) Then repositorySubItem.Items.Add(oRs.Fields("SUBTYPE").Value)

                    oRs.MoveNext()
                Loop
            End If
            ' Close is skipped if an exception is raised inside the loop, and the empty Catch
            ' hides any error from the user.
            oRs.Close()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub comboBoxRibbonCust_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboBoxRibbonCust.EditValueChanged

        ' The customer list is loaded lazily, only while it is still empty, so PopCustomerFilter
        ' runs once rather than on every edit.
        If repositoryReqCust.Items.Count = 0 Then PopCustomerFilter()

    End Sub

    Private Sub comboBoxRibbonCust_ShowingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemCancelEventArgs) Handles comboBoxRibbonCust.ShowingEditor

        ' The same lazy load as the edit handler, so the list is also filled when the editor opens
        ' before any value has changed.
        If repositoryReqCust.Items.Count = 0 Then PopCustomerFilter()

    End Sub

    Private Sub RepositoryItemCheckEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemCheckEdit3.EditValueChanged
        ' This acts only when the selected tab hosts the management page. The name check guards
        ' the cast on the next lines.
        If tbMain.SelectedTabPage.Controls(0).Name = "frmCustServManagement" Then
            Dim myPage As frmCustServManagement
            myPage = tbMain.SelectedTabPage.Controls(0)
            ' The new from-date is given to the page before the range is validated, so the page
            ' keeps it even when the error message is shown. Only the refresh is held back.
            myPage.myDateFrom = dateFromNotNull.EditValue
            ' While blnDateClick is True, the date is stored but no validation or refresh takes
            ' place.
            If blnDateClick = False Then
                If dateFromNotNull.EditValue > dateToNotNull.EditValue Then
                    cMsgBoxOK("Ok", "Date From Cannot Be Greater Than Date To.", "Error", False, False)
                Else
                    myPage.RefreshDates()
                End If
            End If
        End If
    End Sub

    Private Sub dateToNotNull_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles dateToNotNull.ItemClick

    End Sub

    Private Sub dates_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repFordtFromMonth.SelectedValueChanged, repFordtToMonth.SelectedValueChanged, repFordtYearFrom.SelectedValueChanged, repFordtYearTo.SelectedValueChanged

        ' While bButtonPressed is True, selection changes are ignored.
        If bButtonPressed = True Then Exit Sub
        Dim myControlValue As String = ""
        Dim sControlName As String = sender.properties.name.ToString
        ' "Sept" is shortened to "Sep" so that the month text can be parsed by CDate in the
        ' strings built below.
        If dtToMonth.EditValue = "Sept" Then dtToMonth.EditValue = "Sep"
        If dtFromMonth.EditValue = "Sept" Then dtFromMonth.EditValue = "Sep"
        ' Both ends start from the first of the month, built from the bar items' current values.
        ' The Select below then replaces the end that the sender changed, using the sender's own
        ' text, so the new selection counts even if the bar item's EditValue still holds the
        ' previous value.
        Dim myDateTo As Date = CDate("01/" & dtToMonth.EditValue & "/" & dtYearTo.EditValue)
        Dim myDateFrom As Date = CDate("01/" & dtFromMonth.EditValue & "/" & dtYearFrom.EditValue)

        Select Case sControlName
            Case "repFordtToMonth"
                If sender.text = "Sept" Then sender.text = "Sep"
                myDateTo = CDate("01/" & sender.Text & "/" & dtYearTo.EditValue)

            Case "repFordtFromMonth"
                If sender.text = "Sept" Then sender.text = "Sep"
                myDateFrom = CDate("01/" & sender.Text & "/" & dtYearFrom.EditValue)

            Case "repFordtYearFrom"
                myDateFrom = CDate("01/" & dtFromMonth.EditValue & "/" & sender.Text)

            Case "repFordtYearTo"
                myDateTo = CDate("01/" & dtToMonth.EditValue & "/" & sender.Text)

        End Select

        ' The to-date is moved to the last day of its month so that the whole month is included.
        ' For example, February 2024 has 29 days, so myDateTo becomes 29/2/2024. That string is
        ' written day first, unlike the month-first SQL literals above.
        Dim lastDayInSelectedMonth As Integer = System.DateTime.DaysInMonth(myDateTo.Year, myDateTo.Month)
        myDateTo = CDate(lastDayInSelectedMonth & "/" & myDateTo.Month & "/" & myDateTo.Year)
        ' An inverted range is rejected, and the pickers are reset to a default span from six
        ' months ago to the current month.
        If myDateTo < myDateFrom Then
            cMsgBoxOK("OK", "To date cannot be before the from date.", "Date Error", True, True)
            Dim sixMonthsAgo As Date = Date.Now.AddMonths(-6)
            dtFromMonth.EditValue = sixMonthsAgo.ToString("MMM")
            dtYearFrom.EditValue = sixMonthsAgo.Year
            dtToMonth.EditValue = Date.Now.ToString("MMM")
            dtYearTo.EditValue = Date.Now.Year
        Else
            Dim myPage As frmCustServManagement
            ' Unlike the check-edit handler, there is no name check here: the first control of the
            ' selected tab is assumed to be a frmCustServManagement.
            myPage = tbMain.SelectedTabPage.Controls(0)
            tbMain.Focus()
            ' Both dates are set before RefreshDates, so the page refreshes with the complete new
            ' range.
            myPage.myDateFrom = myDateFrom
            myPage.myDateTo = myDateTo
            myPage.RefreshDates()
        End If

    End Sub

    Private Sub barbuttonRemove_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbuttonRemove.ItemClick

    End Sub

End Class
