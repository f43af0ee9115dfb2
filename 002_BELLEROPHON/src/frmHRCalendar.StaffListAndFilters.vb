' Fills the HR calendar form's staff grid from a staff query joined to HR detail and department
' rows. It also fills four filter combos that feed back into that query. The filter button writes
' a WHERE fragment into the shared myWhere field, and PopStaffTableAndGrid appends that fragment,
' so myWhere must be set before each reload. The View and New buttons host a staff-detail form
' inside a page of myMum's tabStaff control. PopCalendarGrid writes two-letter absence codes into
' the calendar grid's day columns for one staff ID. GetStaffDays sums attendance days per type
' into labels.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports BELLEROPHON.frmPRLabour
Imports BELLEROPHON.s3GBCode
Partial Public Class frmHRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds myStaffTable and rebinds the grid. myWhere is placed after "WHERE s3STAFF.SYSID Is
    ''' Not NULL", so every fragment it holds must begin with " AND". The left joins keep staff who
    ''' have no HR detail or department row; for those staff, ID and Department come back null.
    ''' </summary>
    Private Sub PopStaffTableAndGrid()

        Try
            ' Emptying the table first keeps rows from an earlier filter out of the refilled
            ' table.
            myStaffTable.Clear()
            mySQLString = "SELECT s3STAFF.SYSID, s3STAFF.STAFFID AS StaffID, " _
            & "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name, " _
            & "s3STAFFDEPARTMENTS.DEPARTMENT AS Department, " _
            & "s3STAFF.DIVISION AS Division, " _
            & "s3STAFF.ROLE AS Role,  " _
            & "s3STAFF.USERid AS UserID, " _
            & "agHRSTAFFDETAIL.sUNIQUEID AS ID, " _
            & "s3STAFFDEPARTMENTS.SYSID AS DEPTID " _
            & "FROM s3STAFF LEFT OUTER JOIN " _
            & "agHRSTAFFDETAIL ON s3STAFF.STAFFID = agHRSTAFFDETAIL.sSTAFFID LEFT OUTER JOIN " _
            & "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID " _
            & "WHERE s3STAFF.SYSID Is Not NULL " _
            & myWhere _
            & " ORDER BY Surname, Forename"

            Dim oleAdapt As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            oleAdapt.Fill(myStaffTable)

            Me.gridStaff.DataSource = myStaffTable

            ' Columns exist only once binding has created them, so hiding is skipped while the
            ' grid has none. The hidden key columns stay in each DataRow; bttnStaffView_Click
            ' reads StaffID and Name from there.
            If Me.gridViewStaff.Columns.Count > 0 Then
                Me.gridViewStaff.Columns("SYSID").Visible = False
                Me.gridViewStaff.Columns("StaffID").Visible = False
                Me.gridViewStaff.Columns("UserID").Visible = False
                Me.gridViewStaff.Columns("DEPTID").Visible = False
            End If

            ' The combos are rebuilt on every reload, including reloads started by the filter and
            ' clear buttons.
            PopFilters()

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Populating The Staff", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Gives each combo FilterValue items built from a display text and a value. The ID and
    ''' Division combos use the same text for both; the Staff and Department combos carry SYSID as
    ''' the value, which bttnFilter_Click writes into the SQL without quotes. One command object is
    ''' reused, so each reader is closed before the command runs its next query.
    ''' </summary>
    Private Sub PopFilters()
        Try
            comboID.Properties.Items.Clear()
            comboStaff.Properties.Items.Clear()
            comboDivision.Properties.Items.Clear()
            comboDept.Properties.Items.Clear()

            Dim cmdFill As New OleDb.OleDbCommand
            Dim myReader As OleDb.OleDbDataReader
            Dim sSQL As String

            'Staff ID
            sSQL = "SELECT DISTINCT sUNIQUEID FROM agHRSTAFFDETAIL WHERE sUNIQUEID IS NOT NULL ORDER BY sUNIQUEID"
            cmdFill.CommandText = sSQL
            cmdFill.Connection = myDad.myOleConnection
            myReader = cmdFill.ExecuteReader
            While myReader.Read
                Dim newFilterValue As New FilterValue(CStr(myReader("sUNIQUEID")), CStr(myReader("sUNIQUEID")))
                comboID.Properties.Items.Add(newFilterValue)
            End While
            myReader.Close()

            'Staff
            sSQL = "SELECT FORENAME + ' ' + SURNAME AS [NAME], SURNAME, FORENAME, SYSID FROM s3STAFF ORDER BY SURNAME,FORENAME"
            cmdFill.CommandText = sSQL
            cmdFill.Connection = myDad.myOleConnection
            myReader = cmdFill.ExecuteReader
            Try
            While myReader.Read
                Dim newFilterValue As New FilterValue(CStr(myReader("NAME")), CStr(myReader("SYSID")))
                comboStaff.Properties.Items.Add(newFilterValue)
            End While
            Finally
                myReader.Close()
            End Try

            'Division
            sSQL = "SELECT DISTINCT DIVISION FROM s3STAFF WHERE DIVISION IS NOT NULL ORDER BY DIVISION"
            cmdFill.CommandText = sSQL
            cmdFill.Connection = myDad.myOleConnection
            myReader = cmdFill.ExecuteReader
            While myReader.Read
                Dim newFilterValue As New FilterValue(CStr(myReader("DIVISION")), CStr(myReader("DIVISION")))
                comboDivision.Properties.Items.Add(newFilterValue)
            End While
            myReader.Close()

            'Department
            sSQL = "SELECT * FROM s3STAFFDEPARTMENTS WHERE DEPARTMENT IS NOT NULL ORDER BY DEPARTMENT"
            cmdFill.CommandText = sSQL
            cmdFill.Connection = myDad.myOleConnection
            myReader = cmdFill.ExecuteReader
            While myReader.Read
                Dim newFilterValue As New FilterValue(CStr(myReader("DEPARTMENT")), CStr(myReader("SYSID")))
                comboDept.Properties.Items.Add(newFilterValue)
            End While
            myReader.Close()
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error populating the filters.", "Error", False, False)
        End Try
    End Sub
    Private Sub frmHRStaff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The calendar table is built before the staff grid loads; the row positioning below needs
        ' its RowCount.
        BuildCalendarTable()
        PopStaffTableAndGrid()

        ' Scrolls so the last rows of the calendar fill the screen, allowing one row per 28 pixels
        ' of working-area height. With a 1040-pixel area, 1040/28 rounds to 37, so with 120 rows
        ' the top row index becomes 83.
        Me.gridviewCalendar.TopRowIndex = Me.gridviewCalendar.RowCount - Math.Round(Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 28, 0)
        Me.gridCalendar.Refresh()
        Me.gridviewCalendar.TopRowIndex = Me.gridviewCalendar.RowCount - Math.Round(Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 28, 0)
        ' A frmCustRole is created, shown without a parent, moved to its second tab page and
        ' disposed inside this handler; nothing from it is kept.
        Dim frmDetail As New frmCustRole
        frmDetail.TopLevel = False
        frmDetail.Dock = DockStyle.Fill
        frmDetail.myDad = myDad
        frmDetail.Visible = True
        frmDetail.Visible = False   ' (in no parent: unseen, as on Windows)
        frmDetail.XtraTabControl1.SelectedTabPage = frmDetail.XtraTabPage2
        frmDetail.Dispose()
    End Sub

    ''' <summary>
    ''' Selects the page whose Text equals myTabText. If several pages match, the last one wins; if
    ''' none match, the selection is unchanged. Any exception is swallowed.
    ''' </summary>
    Private Sub SelectTabPage(ByVal myTabControl As DevExpress.XtraTab.XtraTabControl, ByVal myTabText As String)
        Try
            For Each tpg As DevExpress.XtraTab.XtraTabPage In myTabControl.TabPages
                If tpg.Text = myTabText Then
                    myTabControl.SelectedTabPage = tpg
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bttnStaffNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnStaffNew.Click

        ' The new-record form is hosted in a tab placed first in myMum.tabStaff. The tab gets no
        ' Name, so the name lookup in bttnStaffView_Click never matches it, and a second New click
        ' adds another tab.
        Dim frmDetail As New frmHRStaffDetail
        frmDetail.TopLevel = False
        frmDetail.Dock = DockStyle.Fill
        frmDetail.myDad = myDad
        frmDetail.myMum = Me
        frmDetail.blnNew = True
        frmDetail.Visible = True
        Dim MyTab As New DevExpress.XtraTab.XtraTabPage
        MyTab.Text = "New"
        MyTab.Controls.Add(frmDetail)
        myMum.tabStaff.TabPages.Add(MyTab)
        myMum.tabStaff.TabPages.Move(0, MyTab)
        myMum.tabStaff.SelectedTabPage = MyTab
    End Sub

    ''' <summary>
    ''' Opens the focused staff member's details in a tab named by the staff ID (the name a new
    ''' record's tab gets on saving), or selects that tab when it is already open.
    ''' </summary>
    Private Sub bttnStaffView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnStaffView.Click, gridStaff.DoubleClick
        ' A negative handle means no row is focused, for example in an empty grid, so there is
        ' nothing to open.
        If gridViewStaff.FocusedRowHandle < 0 Then Exit Sub
        Dim myRow As DataRow = gridViewStaff.GetDataRow(gridViewStaff.FocusedRowHandle)
        ' Matching on tab Name rather than Text stops the same staff member from opening twice,
        ' even when two staff share a display name.
        For Each tpg As DevExpress.XtraTab.XtraTabPage In myMum.tabStaff.TabPages
            If tpg.Name = myRow("StaffID").ToString Then
                myMum.tabStaff.SelectedTabPage = tpg
                Exit Sub
            End If
        Next
        Dim frmDetail As New frmHRStaffDetail
        frmDetail.TopLevel = False
        frmDetail.Dock = DockStyle.Fill
        frmDetail.myDad = myDad
        frmDetail.myMum = Me
        frmDetail.myStaffID = myRow("StaffID").ToString
        frmDetail.Visible = True
        Dim MyTab As New DevExpress.XtraTab.XtraTabPage
        MyTab.Name = frmDetail.myStaffID
        MyTab.Text = myRow("Name").ToString
        MyTab.Controls.Add(frmDetail)
        myMum.tabStaff.TabPages.Add(MyTab)
        myMum.tabStaff.SelectedTabPage = MyTab
    End Sub


    ''' <summary>
    ''' Rebuilds myWhere from scratch, adding one AND clause per combo that holds a FilterValue.
    ''' Quotes in text values are doubled, so a division of O'Neil becomes 'O''Neil'. Division North
    ''' with department 4 gives " AND s3STAFF.DIVISION='North' AND s3STAFF.DEPARTMENT=4". When
    ''' nothing is selected, myWhere is emptied but the grid is not reloaded, so it keeps its
    ''' current rows.
    ''' </summary>
    Private Sub bttnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnFilter.Click
        'Filter off id..staffid...division...department
        Dim bChange As Boolean = False
        myWhere = ""
        If TypeOf comboID.EditValue Is FilterValue Then
            bChange = True
            myWhere = myWhere & " AND agHRSTAFFDETAIL.sUNIQUEID='" & Replace(CType(comboID.EditValue, FilterValue).Value, "'", "''") & "'"
        End If
        If TypeOf comboStaff.EditValue Is FilterValue Then
            bChange = True
            myWhere = myWhere & " AND s3STAFF.SYSID=" & CType(comboStaff.EditValue, FilterValue).Value.ToString
        End If
        If TypeOf comboDivision.EditValue Is FilterValue Then
            bChange = True
            myWhere = myWhere & " AND s3STAFF.DIVISION='" & Replace(CType(comboDivision.EditValue, FilterValue).Value, "'", "''") & "'"
        End If
        If TypeOf comboDept.EditValue Is FilterValue Then
            bChange = True
            myWhere = myWhere & " AND s3STAFF.DEPARTMENT=" & CType(comboDept.EditValue, FilterValue).Value.ToString
        End If

        If bChange = True Then PopStaffTableAndGrid()
    End Sub
    ''' <summary>
    ''' Resets all four combos and myWhere, then reloads every staff member and rebuilds the filter
    ''' lists.
    ''' </summary>
    Private Sub bttnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnClear.Click

        comboStaff.SelectedIndex = -1
        comboID.SelectedIndex = -1
        comboDept.SelectedIndex = -1
        comboDivision.SelectedIndex = -1

        myWhere = ""
        PopStaffTableAndGrid()

    End Sub

    ''' <summary>
    ''' Reads Text and Name through late binding, since sender is typed as Object. If reading Text
    ''' fails, or Text is empty, the help title falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelpText As String
        Try

            sHelpText = sender.text
        Catch ex As Exception
            sHelpText = "Help"
        End Try
        If sHelpText = "" Then sHelpText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sHelpText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, children before the parent's own handler, so every
    ''' nested control gets a MouseHover help handler. Each call adds another handler, so calling it
    ''' twice on the same tree doubles them.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then ItterateControls(cont)
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub


#Region "Retrieve Data for Calendar"

    ''' <summary>
    ''' Loads attendance rows for StaffID plus rows stored with sSTAFFID '-1', which this method
    ''' applies to every staff member. The date window runs from the first of the month in the first
    ''' grid row's Date up to the first of the month after the last row's Date, written as
    ''' month/01/year literals. If the first row is in March and the last in December, the window is
    ''' 3/01/Y up to 1/01/Y+1. OLE DB binds the ? by position, so the parameter name is not matched.
    ''' </summary>
    Private Sub PopCalendarGrid(ByVal StaffID As String)
        'Pop Calendar Grid
        Dim iRown As Integer = 0
        Dim cmdFill As New OleDb.OleDbCommand
        Dim myReader As OleDb.OleDbDataReader
        mySQLString = "SELECT sSTAFFID, dSTART, dEND, sTYPE, sNOTES, sNAME, bPAYED FROM agHRSTAFFATTENDANCE " _
        & "WHERE (sSTAFFID=? OR sSTAFFID='-1') " _
        & "AND (dSTART>='" & CDate(Me.gridviewCalendar.GetDataRow(0).Item("Date")).Month.ToString & "/01/" & CDate(Me.gridviewCalendar.GetDataRow(0).Item("Date")).Year.ToString & "' AND " _
        & "dSTART<'" & CDate(Me.gridviewCalendar.GetDataRow(Me.gridviewCalendar.RowCount - 1).Item("Date")).AddMonths(1).Month.ToString & "/01/" & CDate(Me.gridviewCalendar.GetDataRow(Me.gridviewCalendar.RowCount - 1).Item("Date")).AddMonths(1).Year.ToString & "') ORDER BY SYSHRSTAFFATTENDANCE"
        cmdFill.CommandText = mySQLString
        cmdFill.Parameters.AddWithValue("@sSTAFFID", If(StaffID, ""))
        cmdFill.Connection = myDad.myOleConnection
        myReader = cmdFill.ExecuteReader
        Try
        While myReader.Read
            Dim fill As String = ""
            ' Types not listed here leave fill empty, so the days they cover are written as blank
            ' cells.
            Select Case FixNull(myReader("sTYPE")).ToString
                Case "Unauthorised"
                    fill = "UN"
                Case "Illness"
                    fill = "IL"
                Case "Training"
                    fill = "TR"
                Case "Holiday"
                    fill = "HL"
                Case "Maternity/Paternity"
                    fill = "MP"
            End Select
            iAloop = 0
            ' Steps one day at a time from dSTART to dEND inclusive, stopping before the first of
            ' the month after the grid's last row. A record running from the 28th of a 30-day
            ' month to the 2nd of the next marks the 28th, 29th, 30th, 1st and 2nd.
            While CDate(myReader("dSTART")).AddDays(iAloop) <= CDate(myReader("dEND")) And myReader("dSTART").AddDays(iAloop) < New Date(CDate(Me.gridviewCalendar.GetDataRow(Me.gridviewCalendar.RowCount - 1).Item("Date")).AddMonths(1).Year, CDate(Me.gridviewCalendar.GetDataRow(Me.gridviewCalendar.RowCount - 1).Item("Date")).AddMonths(1).Month, 1)

                ' For each day, every calendar row is checked. A row matches on month and on
                ' IsNewYEar being False. For '-1' records the year is not compared, so the same
                ' month is marked in every year shown. The day number is passed as an Integer, so
                ' day d goes to the column at ordinal position d.
                For iRown = 0 To Me.gridviewCalendar.RowCount - 1
                    If myReader("sSTAFFID") = "-1" Then
                        If CDate(Me.gridviewCalendar.GetDataRow(iRown).Item("Date")).Month = CDate(myReader("dSTART")).AddDays(iAloop).Month And _
                        Me.gridviewCalendar.GetDataRow(iRown).Item("IsNewYEar") = False Then
                            Me.gridviewCalendar.GetDataRow(iRown).Item(CDate(myReader("dSTART")).AddDays(iAloop).Day) = fill
                        End If
                    Else
                        If CDate(Me.gridviewCalendar.GetDataRow(iRown).Item("Date")).Month = CDate(myReader("dSTART")).AddDays(iAloop).Month And _
                        CDate(Me.gridviewCalendar.GetDataRow(iRown).Item("Date")).Year = CDate(myReader("dSTART")).AddDays(iAloop).Year And _
                        Me.gridviewCalendar.GetDataRow(iRown).Item("IsNewYEar") = False Then
                            Me.gridviewCalendar.GetDataRow(iRown).Item(CDate(myReader("dSTART")).AddDays(iAloop).Day) = fill
                        End If
                    End If
                Next

                iAloop += 1
            End While
        End While
        Finally
            myReader.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Runs five scalar sums, one per absence type, then reads the leave entitlement, all for the
    ''' one staff ID, and writes each result to a label.
    ''' </summary>
    Private Sub GetStaffDays(ByVal sStaffID As String)
        'Get Attendance Data For Staff Loaded
        Try

            Dim dblIllDays As Double = 0
            Dim dblHolDays As Double = 0
            Dim dblTrainingDays As Double = 0
            Dim dblBHDays As Double = 0
            Dim dblUNDays As Double = 0
            Dim dblHolEntitlement As Double = 0


            ' Each record counts its days from dSTART to dEND inclusive, less 0.5 for each half-day
            ' flag that equals 'True'.
            Dim strHHSQL As String = "SELECT     SUM( DATEDIFF(day, dSTART, dEND) + 1 - CASE WHEN bHALFDAY='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYSTART='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYFINISH='True' THEN 0.5 ELSE 0 END)    as FORMULA " _
            & " FROM agHRSTAFFATTENDANCE WHERE sSTAFFID = ? AND sTYPE='Unauthorised'"


            Dim FCmd As New OleDb.OleDbCommand
            ' Only CommandText changes below, so this single parameter fills the ? in every query
            ' this method runs.
            FCmd.Parameters.AddWithValue("@sSTAFFID", If(sStaffID, ""))
            FCmd.CommandText = strHHSQL
            FCmd.Connection = myDad.myOleConnection
            ' SUM over no matching rows gives NULL, which goes through FixNullDbl before display.
            ' The formula counts Monday to Wednesday with bHALFDAYSTART 'True' as 2 + 1 - 0.5 =
            ' 2.5 days.
            dblUNDays = FixNullDbl(FCmd.ExecuteScalar)
            lblDaysUnauth.Text = "Total Days Unauthorised: " & dblUNDays.ToString

            strHHSQL = "SELECT     SUM( DATEDIFF(day, dSTART, dEND) + 1 - CASE WHEN bHALFDAY='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYSTART='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYFINISH='True' THEN 0.5 ELSE 0 END)    as FORMULA " _
           & " FROM agHRSTAFFATTENDANCE WHERE sSTAFFID = ? AND sTYPE='Illness'"

            FCmd.CommandText = strHHSQL
            FCmd.Connection = myDad.myOleConnection
            dblIllDays = FixNullDbl(FCmd.ExecuteScalar)
            lblDaysIllness.Text = "Total Days Ill: " & dblIllDays.ToString


            strHHSQL = "SELECT     SUM( DATEDIFF(day, dSTART, dEND) + 1 - CASE WHEN bHALFDAY='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYSTART='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYFINISH='True' THEN 0.5 ELSE 0 END)    as FORMULA " _
          & " FROM agHRSTAFFATTENDANCE WHERE sSTAFFID = ? AND sTYPE='Holiday'"

            FCmd.CommandText = strHHSQL
            FCmd.Connection = myDad.myOleConnection
            dblHolDays = FixNullDbl(FCmd.ExecuteScalar)
            lblDaysHoliday.Text = "Total Days Holiday: " & dblHolDays.ToString


            strHHSQL = "SELECT     SUM( DATEDIFF(day, dSTART, dEND) + 1 - CASE WHEN bHALFDAY='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYSTART='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYFINISH='True' THEN 0.5 ELSE 0 END)    as FORMULA " _
          & " FROM agHRSTAFFATTENDANCE WHERE sSTAFFID = ? AND sTYPE='Training'"

            FCmd.CommandText = strHHSQL
            FCmd.Connection = myDad.myOleConnection
            dblTrainingDays = FixNullDbl(FCmd.ExecuteScalar)
            lblDaysTraining.Text = "Total Days Training: " & dblTrainingDays.ToString


            strHHSQL = "SELECT     SUM( DATEDIFF(day, dSTART, dEND) + 1 - CASE WHEN bHALFDAY='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYSTART='True' THEN 0.5 ELSE 0 END - CASE WHEN bHALFDAYFINISH='True' THEN 0.5 ELSE 0 END)    as FORMULA " _
          & " FROM agHRSTAFFATTENDANCE WHERE sSTAFFID = ? AND sTYPE='Maternity/Paternity'"

            FCmd.CommandText = strHHSQL
            FCmd.Connection = myDad.myOleConnection
            ' Despite its name, dblBHDays holds the Maternity/Paternity total.
            dblBHDays = FixNullDbl(FCmd.ExecuteScalar)
            lblDaysMatPat.Text = "Total Days Maternity/Paternity: " & dblBHDays.ToString


            strHHSQL = "SELECT iLEAVEENTITLEMENT FROM agHRSTAFFDETAIL WHERE sSTAFFID=?"

            FCmd.CommandText = strHHSQL
            FCmd.Connection = myDad.myOleConnection
            ' The entitlement is read from agHRSTAFFDETAIL by the same sSTAFFID parameter. Only
            ' the first row's value is used.
            dblHolEntitlement = FixNullDbl(FCmd.ExecuteScalar)
            lblEntitle.Text = "Holiday Entitlement: " & dblHolEntitlement.ToString

            ' The remainder is the entitlement minus the holiday total only, and it is
            ' shown as 0 when that total exceeds it. An entitlement of 25 with 10 holiday and 3.5
            ' illness leaves 15.
            If dblHolDays > dblHolEntitlement Then
                lblEntitleRemain.Text = "Holiday Entitlement Remaining: 0"
            Else
                lblEntitleRemain.Text = "Holiday Entitlement Remaining: " & (dblHolEntitlement - dblHolDays).ToString
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error calculating the day totals.", "Error", False, False)
        End Try


    End Sub

End Class
