' Lets the user save capacity-forecast queries as rows of agCAPFORECAST and then shows, on a month
' scheduler, the summed order quantities that each saved query matches on each weekday, plus a
' weekly total. frmstart loads the product-type and progress pick lists and the saved-query grid,
' and every query uses the connections held by myDad, so myDad must be set before frmstart runs.
' getValues turns the on-screen selections into SQL fragments and display strings kept in
' form-level fields, and addSelBtn_Click stores them. refreshSchedBtn_Click reads each saved row
' back, feeds its fragments to SQLfunc once per weekday and turns the results into appointments.
' The navigation buttons share activeMonth with updateSched, which writes the month caption.
Imports ADODB
Public Class frmCapacityForecastTabs

    ''' <summary>
    ''' myDad supplies both myConnection (ADODB) and myOleConnection (OleDb), and every query on
    ''' this form goes through one of them; myMum is only touched when the form is disposed.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon

    ''' <summary>
    ''' These fields carry SQL fragments and their readable forms from getValues to addSelBtn_Click.
    ''' refreshSchedBtn_Click also uses them as scratch space while it loops, so after a forecast
    ''' run they hold the last saved row's values, not the user's selections.
    ''' </summary>
    Dim productTypeStr As String = ""
    Dim orderTypeStr As String = ""
    Dim ProgressStr As String = ""
    Dim operatorStr As String = ""
    Dim SQLstring As String = ""
    Dim productViewStr As String = ""
    Dim orderViewStr As String = ""
    Dim tagviewstring As String = ""
    ''' <summary>
    ''' Counts the stock-type rows loaded by productTypesLoad and serves as the upper bound of the
    ''' selection loop in getValues.
    ''' </summary>
    Dim productTypeCount As Integer = 0
    Dim tagValue As String = ""
    ''' <summary>
    ''' Starts as today; frmstart and the month buttons move it to day 1 of its month before using
    ''' it.
    ''' </summary>
    Dim activeMonth As Date = Today

    ''' <summary>
    ''' Clears the bmyCap flag on the owning form when this form goes away; any exception, such as
    ''' myMum being Nothing, is swallowed so disposal always completes.
    ''' </summary>
    Private Sub frmCapacityForecast_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bmyCap = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the lists and saved queries, puts the scheduler on the first day of the current month,
    ''' and lays out the header controls. It repeats the positions used by the Resize handler so the
    ''' first layout matches later ones.
    ''' </summary>
    Sub frmstart()

        Call productTypesLoad()
        Call progressLoad()
        newName.Text = "New Query"
        ' Subtracting Day-1 days gives the first of the month, for example day 17 minus 16 days
        ' gives day 1.
        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)
        capForecastSched.GoToDate(activeMonth)
        Call updateSched(activeMonth)

        Call refreshGrid()
        ' Typing is disabled so DisplayCombo can only hold its listed texts, which
        ' refreshSchedBtn_Click compares exactly, and the spin can only hold numbers.
        DisplayCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        WeeksSpin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        WeeksSpin.Properties.MinValue = 1
        WeeksSpin.Properties.MaxValue = 4
        WeeksSpin.Text = 4
        ' Positions are computed from the form width with floating division and rounded when
        ' converted to Point; for example, a width of 800 and a 100-wide button gives x = 350, so
        ' the button is centred.
        currentMonthBtn.Location = New Point(Me.Size.Width / 2 - currentMonthBtn.Width / 2, 21)
        ' The week and month buttons step outward from the centred button in 10-pixel gaps. Every
        ' side offset uses nextMonthBtn.Width.
        PrevWeekBtn.Location = New Point((Me.Size.Width / 2 - currentMonthBtn.Width / 2 - 10 - nextMonthBtn.Width), 21)
        prevMonthBtn.Location = New Point((Me.Size.Width / 2 - currentMonthBtn.Width / 2 - 20 - (nextMonthBtn.Width * 2)), 21)
        NextWeekBtn.Location = New Point((Me.Size.Width / 2 + currentMonthBtn.Width / 2 + 10), 21)
        nextMonthBtn.Location = New Point((Me.Size.Width / 2 + currentMonthBtn.Width / 2 + 20 + nextMonthBtn.Width), 21)
        refreshSchedBtn.Location = New Point(Me.Size.Width - 15 - refreshSchedBtn.Width, 21)
        printBtn.Location = New Point(5, 21)
        capforecastLbl.Location = New Point(Me.Size.Width / 2 - capforecastLbl.Width / 2, 0)
        CurrentmonthLbl.Location = New Point(Me.Size.Width / 2 - CurrentmonthLbl.Width / 2, 57)
        WeeksSpin.Location = New Point(Me.Size.Width - WeeksSpin.Size.Width - 8, 53)
        LabelControl8.Location = New Point((Me.Size.Width - WeeksSpin.Size.Width) - LabelControl8.Size.Width, 56)
        actquerieslbl.Location = New Point(Me.Size.Width - 15 - refreshSchedBtn.Width, 56)
        addSelBtn.Location = New Point(Me.Size.Width - 15 - addSelBtn.Width, 3)
        removeSelBtn.Location = New Point((Me.Size.Width - 15 - removeSelBtn.Width), 120)
        editSelBtn.Location = New Point((Me.Size.Width - 15 - editSelBtn.Width), 53)
    End Sub

    ''' <summary>
    ''' Runs the same stock-type query twice: the ADODB recordset is used only to count rows, and
    ''' the OleDb adapter fills the table bound to the grid.
    ''' </summary>
    Sub productTypesLoad()
        Dim daProduct As OleDb.OleDbDataAdapter
        Dim m_sSQL As String = ""
        Dim dtProduct As DataTable
        Dim rsTemp As New Recordset
        Dim iTypeCheck As Integer

        m_sSQL = "SELECT SYSID , sTYPECODE, sTYPEDESC as 'Name'"
        m_sSQL = m_sSQL & "   FROM s3STOCKTYPES ORDER BY sTYPEDESC ASC"
        rsTemp.Open(m_sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        daProduct = New OleDb.OleDbDataAdapter(m_sSQL, myDad.myOleConnection)
        dtProduct = New DataTable("Product Types")
        ' Selection is added after Fill, so it is a local checkbox column that is not part of the
        ' query.
        Dim dcChecked As New DataColumn("Selection")

        daProduct.Fill(dtProduct)

        dcChecked.DataType = GetType(System.Boolean)
        dtProduct.Columns.Add(dcChecked)

        productTypeGrid.DataSource = dtProduct
        GridView2.Columns("Name").Visible = True
        GridView2.Columns("Selection").Visible = True
        GridView2.Columns("SYSID").Visible = False
        GridView2.Columns("sTYPECODE").Visible = False
        GridView2.Columns("Selection").Width = 30
        iTypeCheck = 0
        If rsTemp.RecordCount > 0 Then
            rsTemp.MoveFirst()
            ' Each new Selection cell starts as DBNull. Writing False into every row lets the "=
            ' True" test in getValues compare against a Boolean.
            For iTypeCheck = 0 To rsTemp.RecordCount - 1
                GridView2.SetRowCellValue(iTypeCheck, GridView2.Columns("Selection"), False)
                productTypeCount = productTypeCount + 1
                rsTemp.MoveNext()
            Next
        End If
        rsTemp.Close()
    End Sub
    ''' <summary>
    ''' Loads the progress levels sorted by oORDER. The hidden oORDER value of the focused row later
    ''' becomes the progress threshold of a saved query.
    ''' </summary>
    Sub progressLoad()

        Dim daOrder As OleDb.OleDbDataAdapter
        Dim m_sSQL As String = ""
        Dim dtOrder As DataTable
        Dim rsTemp As New Recordset


        m_sSQL = "SELECT SYSID, oCODE, oDESCRIPTION as 'Progress Level', oORDER"
        m_sSQL = m_sSQL & "   FROM s3ORDERPROGRESS ORDER BY oORDER ASC"
        rsTemp.Open(m_sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        daOrder = New OleDb.OleDbDataAdapter(m_sSQL, myDad.myOleConnection)
        dtOrder = New DataTable("progress")

        daOrder.Fill(dtOrder)
        ProggressGridCtrl.DataSource = dtOrder

        GridView3.Columns("SYSID").Visible = False
        GridView3.Columns("oCODE").Visible = False
        GridView3.Columns("Progress Level").Visible = True
        GridView3.Columns("oORDER").Visible = False
        rsTemp.Close()

    End Sub

    ''' <summary>
    ''' Validates the form, then builds the product, order-type and tag fragments. Every early exit
    ''' leaves productTypeStr empty, because it is cleared first, and addSelBtn_Click inserts
    ''' nothing when it is empty.
    ''' </summary>
    Sub getValues()
        Dim loc As Integer
        Dim andOr As String = " "
        Dim drAddChk As Integer = 0
        productTypeStr = ""
        productViewStr = ""
        tagviewstring = ""
        If newName.Text = "New Query" Then
            s3GBCode.cMsgBoxOK("Ok", "The current query name is : New Query," & Environment.NewLine & " Please change the name to reflect the data shown ", _
            "Query name", False, False)
            Exit Sub
        End If
        If (ChkInternal.Checked = False) And (ChkNormal.Checked = False And ChkService.Checked = False) Then
            s3GBCode.cMsgBoxOK("Ok", "Please Select at least one Order Type", _
            "Order Type", False, False)
            Exit Sub
        End If
        ' andOr is a single space before the first match and " OR " afterwards. For example,
        ' ticking rows with codes A and B gives " (t.sTYPECODE='A') OR  (t.sTYPECODE='B')", with
        ' readable names joined the same way.
        For loc = 0 To productTypeCount
            If GridView2.GetRowCellValue(loc, GridView2.Columns("Selection")) = True Then
                productTypeStr = productTypeStr & andOr & " (t.sTYPECODE='" & GridView2.GetRowCellValue(loc, "sTYPECODE").ToString & "')"
                productViewStr = productViewStr & andOr & StrConv(GridView2.GetRowCellValue(loc, "Name").ToString, VbStrConv.ProperCase)
                andOr = " OR "
                drAddChk = drAddChk + 1
            Else
            End If
        Next

        If drAddChk = 0 Then
            s3GBCode.cMsgBoxOK("Ok", "Please select at least one product type", _
            "Product type", False, False)
        Else
            ' orderTypeStr starts with "AND (" because SQLfunc appends it directly after the
            ' product-type group. Each ticked order type adds one "(x.sLEVEL3='id') OR" clause,
            ' where x is the s3ORDERTYPE alias in SQLfunc.
            orderTypeStr = "AND ("
            orderViewStr = ""
            Dim cnt As Integer = 0
            If ChkNormal.Checked = True Then

                Dim myCom As New OleDb.OleDbCommand
                Dim sTemp2 As String
                ' The level SYSID is looked up by the checkbox caption in upper case. A failed
                ' lookup is ignored and cnt keeps its earlier value, which is 0 before the first
                ' lookup.
                sTemp2 = " SELECT SYSID FROM s3ORDERTYPELEVEL3 where lDESC = '" & ChkNormal.Text.ToUpper & "'"
                myCom.Connection = myDad.myOleConnection
                myCom.CommandText = sTemp2
                Try
                    cnt = myCom.ExecuteScalar
                Catch ex As Exception

                End Try
                orderTypeStr = orderTypeStr & " (x.sLEVEL3='" & cnt.ToString & "') OR"
                orderViewStr = orderViewStr & " Normal or"
            End If
            If ChkService.Checked = True Then

                Dim myCom As New OleDb.OleDbCommand
                Dim sTemp2 As String
                sTemp2 = " SELECT SYSID FROM s3ORDERTYPELEVEL3 where lDESC = '" & ChkService.Text.ToUpper & "'"
                myCom.Connection = myDad.myOleConnection
                myCom.CommandText = sTemp2
                Try
                    cnt = myCom.ExecuteScalar
                Catch ex As Exception

                End Try
                orderTypeStr = orderTypeStr & " (x.sLEVEL3='" & cnt.ToString & "') OR"
                orderViewStr = orderViewStr & " Service or"
            End If
            If ChkInternal.Checked = True Then

                Dim myCom As New OleDb.OleDbCommand
                Dim sTemp2 As String
                sTemp2 = " SELECT SYSID FROM s3ORDERTYPELEVEL3 where lDESC = '" & ChkInternal.Text.ToUpper & "'"
                myCom.Connection = myDad.myOleConnection
                myCom.CommandText = sTemp2
                Try
                    cnt = myCom.ExecuteScalar
                Catch ex As Exception

                End Try
                orderTypeStr = orderTypeStr & " (x.sLEVEL3='" & cnt.ToString & "') OR"
                orderViewStr = orderViewStr & " Internal or"
            End If
            ' Removing the last two characters drops the trailing "OR". For example, ids 5 and 7
            ' give "AND ( (x.sLEVEL3='5') OR (x.sLEVEL3='7') )" after the closing bracket is
            ' added.
            orderTypeStr = orderTypeStr.Remove(orderTypeStr.Length - 2, 2)
            orderTypeStr = orderTypeStr & ")"
            ' " Normal or Service or" loses its last "or" and its leading space, leaving "Normal
            ' or Service " for display.
            orderViewStr = orderViewStr.Remove(orderViewStr.Length - 2, 2)
            orderViewStr = orderViewStr.TrimStart()
            ' The progress value and the operator chosen in operatorList are combined in SQLfunc
            ' as "isnull(oORDER,0) <operator> <value>".
            ProgressStr = GridView3.GetFocusedRowCellValue("oORDER")
            operatorStr = operatorList.EditValue
            ' tagValue is used as a ready-made SQL fragment. Its readable form is set only when it
            ' equals one of these three exact strings; otherwise tagviewstring stays empty.
            tagValue = taggedGrp.EditValue
            If tagValue = " and (s.sTAGGED='1') " Then
                tagviewstring = "Tagged"
            ElseIf tagValue = " and (s.sTAGGED='0') " Then
                tagviewstring = "Not Tagged"
            ElseIf tagValue = " and ((s.sTAGGED='0') or  (s.sTAGGED='1'))  " Then
                tagviewstring = "Either"
            End If
        End If
    End Sub
    ''' <summary>
    ''' getValues runs first, so the validation messages appear before the row-limit check. A row is
    ''' inserted under a fresh seed id only when productTypeStr came back non-empty.
    ''' </summary>
    Private Sub addSelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addSelBtn.Click
        Dim sTemp As String = ""
        Dim rsTemp As New ADODB.Recordset
        Dim nSysid As Long

        Call getValues()

        ' Holding at most 10 saved rows keeps itemfound in refreshSchedBtn_Click inside the 0 to
        ' 10 third index of results and Unpacked.
        If GridView1.RowCount = 10 Then
            s3GBCode.cMsgBoxOK("OK", "Only 10 Queries allowed at one time," & Environment.NewLine & "Please delete some before adding  ", _
            "Query limit reached", False, False)

        Else

            If productTypeStr <> "" Then
                sTemp = "INSERT INTO agCAPFORECAST (sSYSCAPFORECAST, sPRODUCTTYPES, sORDERTYPE, sPROGRESS, sLABEL, sOPERATOR, sPRODUCTVIEW, sORDERVIEW, sTAGGED, sTAGGEDVIEW )"
                nSysid = s3GBCode.GetNewSeed(myDad)
                sTemp = sTemp & "   VALUES ('" & nSysid.ToString
                ' SQL fragments go through CheckString, while the name and product view have
                ' single quotes doubled by hand, so each value stays inside its quoted literal.
                sTemp = sTemp & "','" & s3GBCode.CheckString(productTypeStr)
                sTemp = sTemp & "','" & s3GBCode.CheckString(orderTypeStr)
                sTemp = sTemp & "','" & s3GBCode.CheckString(ProgressStr)
                sTemp = sTemp & "','" & newName.Text.Replace("'", "''")
                sTemp = sTemp & "','" & operatorStr
                sTemp = sTemp & "','" & productViewStr.Replace("'", "''")
                sTemp = sTemp & "','" & orderViewStr
                sTemp = sTemp & "','" & s3GBCode.CheckString(tagValue)
                sTemp = sTemp & "','" & tagviewstring
                sTemp = sTemp & "')"
                ' Opening a recordset on the INSERT text runs the statement; the grid is then
                ' reloaded to show the new row and the new count.
                rsTemp.Open(sTemp, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                Call refreshGrid()
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads the saved-query grid. The inner join on sPROGRESS = oORDER means a saved row is
    ''' listed only while its stored progress value matches an existing oORDER.
    ''' </summary>
    Sub refreshGrid()
        Dim daOrder As OleDb.OleDbDataAdapter
        Dim m_sSQL As String = ""
        Dim dtOrder As DataTable
        Dim rsTemp As New Recordset

        m_sSQL = "  SELECT sSYSCAPFORECAST, sLABEL as 'Name' , "
        m_sSQL = m_sSQL & "  sPRODUCTVIEW as 'Product Types', "
        m_sSQL = m_sSQL & "  sORDERVIEW as 'Order Type', "
        m_sSQL = m_sSQL & "  sOPERATOR as 'Progress Operator',"
        m_sSQL = m_sSQL & "  oDESCRIPTION as 'Progress level',  "
        m_sSQL = m_sSQL & "  sTAGGEDVIEW as 'Tagged' "
        m_sSQL = m_sSQL & "  FROM agCAPFORECAST  as x inner join"
        m_sSQL = m_sSQL & "  s3ORDERPROGRESS as y on x.sPROGRESS = oORDER "
        m_sSQL = m_sSQL & "  ORDER BY sSYSCAPFORECAST ASC"
        rsTemp.Open(m_sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        daOrder = New OleDb.OleDbDataAdapter(m_sSQL, myDad.myOleConnection)
        dtOrder = New DataTable("active")

        daOrder.Fill(dtOrder)

        GridControl1.DataSource = dtOrder

        ' The id column stays in the data source but is hidden, and removeSelBtn_Click still reads
        ' it from the focused row.
        GridView1.Columns(0).Visible = False
        actquerieslbl.Text = "Active Queries: " & GridView1.RowCount.ToString
        rsTemp.Close()

    End Sub

    ''' <summary>
    ''' After a confirmation that returns 1, deletes the saved row whose id is in the focused grid
    ''' row, then refreshes the grid and the count label.
    ''' </summary>
    Private Sub removeSelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeSelBtn.Click
        If s3GBCode.cMsgBox("Ok", "Cancel", "Confirm Delete?", _
            "Confirmation", False, False) = 1 Then
            Dim sTemp As String = ""
            Dim rsTemp As New ADODB.Recordset
            sTemp = "DELETE FROM agCAPFORECAST"
            sTemp = sTemp & "   WHERE sSYSCAPFORECAST = '" & GridView1.GetFocusedRowCellValue("sSYSCAPFORECAST".ToString)
            sTemp = sTemp & "'"

            rsTemp.Open(sTemp, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            Call refreshGrid()
        End If
    End Sub

    ''' <summary>
    ''' Snapping to day 1 before AddMonths always lands on the first of the target month, for
    ''' example the 31st of one month goes to the 1st and then to the 1st of the next month.
    ''' </summary>
    Private Sub PrevMonthBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles prevMonthBtn.Click
        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)
        activeMonth = activeMonth.AddMonths(-1)
        capForecastSched.GoToDate(activeMonth)
        Call updateSched(activeMonth)
    End Sub
    ''' <summary>
    ''' Week steps move exactly 7 days without snapping, so activeMonth can sit mid-month. The
    ''' caption then follows whatever month that date falls in.
    ''' </summary>
    Private Sub PrevweekBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrevWeekBtn.Click
        activeMonth = activeMonth.AddDays(-7)
        capForecastSched.GoToDate(activeMonth)
        Call updateSched(activeMonth)
    End Sub
    Private Sub currentMonthBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles currentMonthBtn.Click
        activeMonth = Today
        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)
        capForecastSched.GoToDate(activeMonth)
        Call updateSched(activeMonth)
    End Sub

    Private Sub nextMonthBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles nextMonthBtn.Click
        activeMonth = activeMonth.AddDays(-activeMonth.Day + 1)
        activeMonth = activeMonth.AddMonths(+1)
        capForecastSched.GoToDate(activeMonth)
        Call updateSched(activeMonth)
    End Sub
    Private Sub nextweekBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextWeekBtn.Click
        activeMonth = activeMonth.AddDays(7)
        capForecastSched.GoToDate(activeMonth)
        Call updateSched(activeMonth)
    End Sub

    ''' <summary>
    ''' The parameter hides the field of the same name. Month - 1 runs from 0 to 11 and picks the
    ''' English month name, and the caption adds the year.
    ''' </summary>
    Sub updateSched(ByVal activeMonth As Date)
        Dim sMonth As String
        Select Case activeMonth.Month - 1
            Case 0
                sMonth = "January"
            Case 1
                sMonth = "February"
            Case 2
                sMonth = "March"
            Case 3
                sMonth = "April"
            Case 4
                sMonth = "May"
            Case 5
                sMonth = "June"
            Case 6
                sMonth = "July"
            Case 7
                sMonth = "August"
            Case 8
                sMonth = "September"
            Case 9
                sMonth = "October"
            Case 10
                sMonth = "November"
            Case 11
                sMonth = "December"
            Case Else
                sMonth = " "
        End Select

        Me.refreshSchedBtn.Text = "Calculate forecast "
        CurrentmonthLbl.Text = "Calendar Month: " & sMonth & ", " & activeMonth.Year
    End Sub

    ''' <summary>
    ''' Rebuilds every appointment for the visible weeks. For each week, days 0 to 4 run both counts
    ''' for each saved query and store them, day 5 only advances the date, and day 6 adds a weekly
    ''' total per query from the stored days.
    ''' </summary>
    Private Sub refreshSchedBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles refreshSchedBtn.Click

        Dim forecastSQL As String
        Me.Cursor = Cursors.WaitCursor
        Dim itemCount As Integer = 0
        ' Clearing storage first means appointment indexes restart at 0, which the Items(itemCount
        ' - 1) lookups below rely on.
        SchedulerStorage1.Appointments.Clear()
        Dim startDate As DateTime = capForecastSched.Views.MonthView.GetVisibleIntervals().Start
        Dim endDate As DateTime = capForecastSched.Views.MonthView.GetVisibleIntervals().End
        ' Starting one day early lets the AddDays(1) at the top of each day step land on the first
        ' visible day on day 0.
        startDate = startDate.AddDays(-1)
        Dim rs As New ADODB.Recordset
        Dim week As Integer = 0
        Dim day As Integer = 0
        Dim itemfound As Integer = 0

        Dim TypeSQLstr As String = ""
        Dim resulttext As String = ""
        ' The indexes are week (up to 4 weeks from the spin limit), day 0 to 4, and saved-query
        ' position.
        Dim results(3, 4, 10) As Integer
        Dim Unpacked(3, 4, 10) As Integer
        Dim unpackedtext As String = ""
        Dim unpackedSQLstr As String
        Dim resultInt As Integer = 0
        Dim resultpackInt As Integer = 0
        Dim myCom As New OleDb.OleDbCommand
        ' WeeksSpin.Text is converted to a number, so the walk covers as many weeks as the month
        ' view shows after WeeksSpin_EditValueChanged.
        For week = 0 To WeeksSpin.Text - 1
            For day = 0 To 6

                If day < 5 Then
                    startDate = startDate.AddDays(1)

                    forecastSQL = "SELECT sSYSCAPFORECAST, sPRODUCTTYPES, sORDERTYPE, sPROGRESS, sLABEL, sOPERATOR, sTAGGED"
                    forecastSQL = forecastSQL & "   FROM agCAPFORECAST ORDER BY sSYSCAPFORECAST ASC"
                    ' The saved rows are reread for each weekday in the same sSYSCAPFORECAST
                    ' order, so itemfound refers to the same query on every day and in the day 6
                    ' totals.
                    rs.Open(forecastSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If rs.RecordCount > 0 Then

                        rs.MoveFirst()

                        For itemfound = 0 To rs.RecordCount - 1
                            ' itemCount counts every appointment added in this run, so
                            ' Items(itemCount - 1) is always the one just added.
                            itemCount = itemCount + 1
                            productTypeStr = rs.Fields("sPRODUCTTYPES").Value.ToString
                            orderTypeStr = rs.Fields("sORDERTYPE").Value.ToString
                            operatorStr = rs.Fields("sOPERATOR").Value.ToString
                            ProgressStr = rs.Fields("sPROGRESS").Value.ToString
                            tagValue = rs.Fields("sTAGGED").Value.ToString
                            TypeSQLstr = SQLfunc(startDate, productTypeStr, orderTypeStr, operatorStr, ProgressStr, False, tagValue)
                            myCom.CommandText = TypeSQLstr
                            myCom.Connection = myDad.myOleConnection
                            ' SQLfunc groups by date, so a day with no matching orders returns no
                            ' row; ExecuteScalar then gives Nothing and CInt turns it into 0.
                            resultInt = CInt(myCom.ExecuteScalar)
                            Dim app As DevExpress.XtraScheduler.Appointment = SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)


                            If resultInt > 0 Then
                                resulttext = resultInt
                            Else
                                resulttext = "0"
                            End If
                            results(week, day, itemfound) = CInt(resulttext)

                            ' The second count adds the progress condition for not-yet-packed
                            ' lines.
                            unpackedSQLstr = SQLfunc(startDate, productTypeStr, orderTypeStr, operatorStr, ProgressStr, True, tagValue)
                            myCom.CommandText = unpackedSQLstr
                            myCom.Connection = myDad.myOleConnection
                            resultpackInt = CInt(myCom.ExecuteScalar)

                            If resultpackInt > 0 Then
                                unpackedtext = resultpackInt
                            Else
                                unpackedtext = "0"
                            End If
                            ' "Complete Items" shows the total minus the unpacked count; for
                            ' example, a total of 12 with 5 unpacked is shown as 12/7.
                            If DisplayCombo.Text = "Incomplete Items" Then
                                'nothing
                            ElseIf DisplayCombo.Text = "Complete Items" Then
                                unpackedtext = Convert.ToString(Convert.ToInt64(resulttext) - Convert.ToInt64(unpackedtext))
                            End If
                            Unpacked(week, day, itemfound) = CInt(unpackedtext)

                            app.AllDay = True
                            app.Subject = Trim(rs.Fields("sLABEL").Value.ToString) & ": " & resulttext & "/" & unpackedtext

                            app.Start = startDate
                            app.End = startDate
                            SchedulerStorage1.Appointments.Add(app)
                            ' Label ids follow the display mode. For incomplete items, id 1 is
                            ' used when both counts are positive and id 3 when nothing is
                            ' unpacked. For complete items, id 1 is used while the total exceeds
                            ' the complete count and id 3 when they are equal. Other cases keep
                            ' the default label.
                            If DisplayCombo.Text = "Incomplete Items" Then
                                If CInt(unpackedtext) > 0 And CInt(resulttext) > 0 Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 1


                                ElseIf CInt(unpackedtext) = 0 Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 3


                                End If
                            ElseIf DisplayCombo.Text = "Complete Items" Then
                                If CInt(resulttext) > CInt(unpackedtext) Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 1
                                ElseIf CInt(resulttext) = CInt(unpackedtext) Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 3
                                End If
                            End If
                            rs.MoveNext()
                        Next
                    End If
                    rs.Close()
                ElseIf day = 6 Then
                    startDate = startDate.AddDays(1)
                    Dim forecastRS As ADODB.Recordset = New ADODB.Recordset
                    forecastSQL = "SELECT sSYSCAPFORECAST, sPRODUCTTYPES, sORDERTYPE, sPROGRESS, sLABEL, sOPERATOR, sTAGGED"
                    forecastSQL = forecastSQL & "   FROM agCAPFORECAST ORDER BY sSYSCAPFORECAST ASC"
                    forecastRS.Open(forecastSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If forecastRS.RecordCount > 0 Then

                        forecastRS.MoveFirst()

                        For itemfound = 0 To forecastRS.RecordCount - 1
                            itemCount = itemCount + 1
                            Dim app As DevExpress.XtraScheduler.Appointment = SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                            Dim countr As Long = (results(week, 0, itemfound) + results(week, 1, itemfound) + results(week, 2, itemfound) + results(week, 3, itemfound) + results(week, 4, itemfound))
                            Dim countu As Long = (Unpacked(week, 0, itemfound) + Unpacked(week, 1, itemfound) + Unpacked(week, 2, itemfound) + Unpacked(week, 3, itemfound) + Unpacked(week, 4, itemfound))
                            app.AllDay = True
                            app.Subject = forecastRS.Fields("sLABEL").Value.ToString & ": " & countr & "/" & countu
                            app.Start = startDate
                            app.End = startDate
                            SchedulerStorage1.Appointments.Add(app)
                            If DisplayCombo.Text = "Incomplete Items" Then
                                If countu > 0 And countr > 0 Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 1


                                ElseIf countu = 0 Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 3


                                End If
                            ElseIf DisplayCombo.Text = "Complete Items" Then
                                If countr > countu Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 1
                                ElseIf countr = countu Then
                                    SchedulerStorage1.Appointments.Items(itemCount - 1).LabelId = 3
                                End If
                            End If
                            forecastRS.MoveNext()
                        Next

                    End If
                    forecastRS.Close()
                Else
                    ' Day 5 gets no appointment; only the date moves on, so day 6 lands on the
                    ' following day.
                    startDate = startDate.AddDays(1)
                End If

            Next
        Next
        Me.Cursor = Cursors.Arrow


    End Sub
    ''' <summary>
    ''' Returns a query for the summed sQTY of order lines whose activity date equals startdate. The
    ''' WHERE clause nests as ((product OR list) AND (order types)). Lines with no progress, or with
    ''' oORDER 0, always pass the operator test, and tagValue supplies its own leading "and". The
    ''' result is also stored in the SQLstring field.
    ''' </summary>
    Function SQLfunc(ByVal startdate As DateTime, ByVal productTypeStr As String, ByVal orderTypeStr As String, ByVal operatorStr As String, ByVal progressStr As String, ByVal bNotPacked As Boolean, ByVal tagValue As String) As String
        SQLstring = " SELECT   Sum(o.sQTY) as cNT "
        SQLstring = SQLstring & " FROM s3ORDERDETAIL AS o INNER JOIN "
        SQLstring = SQLstring & " s3STOCKDESCRIPTION AS s ON o.sITEM = s.sSTOCKID INNER JOIN "
        SQLstring = SQLstring & " s3STOCKTYPES AS t ON s.sSTOCKTYPE = t.SYSID INNER JOIN "
        SQLstring = SQLstring & " s3ORDERINFO AS i ON i.sORDERID = o.sORDERID LEFT OUTER JOIN "
        SQLstring = SQLstring & " s3ORDERTYPE x on o.sORDERID=x.sORDID LEFT OUTER JOIN "
        SQLstring = SQLstring & " s3ORDERPROGRESS  ON   s3ORDERPROGRESS.SYSID = o.sDETPROG "
        SQLstring = SQLstring & " WHERE ((" & productTypeStr & ") "

        SQLstring = SQLstring & " " & orderTypeStr & " "
        SQLstring = SQLstring & " ) AND (isnull(oORDER,0)  =0 OR isnull(oORDER,0) " & operatorStr & " " & progressStr & ") "

        ' The date is written as month/day/year text, so the comparison depends on the server
        ' reading that format.
        SQLstring = SQLstring & " AND i.sACTDATE = '" & Format(startdate, "MM/dd/yyyy") & "' "
        SQLstring = SQLstring & " " & tagValue & " "
        ' With bNotPacked, only lines whose progress SYSID is below cnstPACKED, equals
        ' cnstMISSING, or is missing (treated as 0) are counted.
        If bNotPacked = True Then
            SQLstring = SQLstring & " AND (ISNULL(s3ORDERPROGRESS.SYSID,0) < " & s3GBCode.cnstPACKED & _
            " OR ISNULL(s3ORDERPROGRESS.SYSID,0)=" & s3GBCode.cnstMISSING & ") "
        Else
        End If

        ' Grouping by the single filtered date yields at most one row, which is what the
        ' ExecuteScalar callers read.
        SQLstring = SQLstring & " GROUP BY i.sACTDATE "


        Return SQLstring

    End Function

    ''' <summary>
    ''' Recomputes the same positions as frmstart from the new width, so the header stays centred
    ''' and right-aligned after every resize.
    ''' </summary>
    Private Sub frmCapacityForecastTabs_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        currentMonthBtn.Location = New Point(Me.Size.Width / 2 - currentMonthBtn.Width / 2, 21)
        PrevWeekBtn.Location = New Point((Me.Size.Width / 2 - currentMonthBtn.Width / 2 - 10 - nextMonthBtn.Width), 21)
        prevMonthBtn.Location = New Point((Me.Size.Width / 2 - currentMonthBtn.Width / 2 - 20 - (nextMonthBtn.Width * 2)), 21)
        NextWeekBtn.Location = New Point((Me.Size.Width / 2 + currentMonthBtn.Width / 2 + 10), 21)
        nextMonthBtn.Location = New Point((Me.Size.Width / 2 + currentMonthBtn.Width / 2 + 20 + nextMonthBtn.Width), 21)
        refreshSchedBtn.Location = New Point(Me.Size.Width - 15 - refreshSchedBtn.Width, 21)
        printBtn.Location = New Point(5, 21)
        capforecastLbl.Location = New Point(Me.Size.Width / 2 - capforecastLbl.Width / 2, 0)
        CurrentmonthLbl.Location = New Point(Me.Size.Width / 2 - CurrentmonthLbl.Width / 2, 57)
        addSelBtn.Location = New Point(Me.Size.Width - 15 - addSelBtn.Width, 3)
        removeSelBtn.Location = New Point((Me.Size.Width - 15 - removeSelBtn.Width), 120)
        editSelBtn.Location = New Point((Me.Size.Width - 15 - editSelBtn.Width), 53)
        WeeksSpin.Location = New Point(Me.Size.Width - WeeksSpin.Size.Width - 8, 53)
        LabelControl8.Location = New Point((Me.Size.Width - WeeksSpin.Size.Width) - LabelControl8.Size.Width, 56)
        actquerieslbl.Location = New Point(Me.Size.Width - 15 - refreshSchedBtn.Width, 56)
    End Sub

    ''' <summary>
    ''' Left-aligns appointment text, hides borders and sets colour and zero side margins on the
    ''' print style at index 2 before showing its preview.
    ''' </summary>
    Private Sub printbtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles printBtn.Click


        Me.capForecastSched.Appearance.Appointment.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.capForecastSched.Appearance.Appointment.BorderColor = Color.Transparent

        Me.capForecastSched.PrintStyles(2).PageSettings.Margins.Bottom = 40
        Me.capForecastSched.PrintStyles(2).PageSettings.Margins.Top = 40
        Me.capForecastSched.PrintStyles(2).PageSettings.Margins.Right = 0
        Me.capForecastSched.PrintStyles(2).PageSettings.Margins.Left = 0
        Me.capForecastSched.PrintStyles(2).PageSettings.Color = True
        Me.capForecastSched.ShowPrintPreview(Me.capForecastSched.PrintStyles(2))

    End Sub

    ''' <summary>
    ''' Any drag snaps the splitter back to 75, so the top panel keeps a fixed height.
    ''' </summary>
    Private Sub SplitContainerControl1_SplitterMoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl1.SplitterMoved
        SplitContainerControl1.SplitterPosition = 75
    End Sub

    ''' <summary>
    ''' This splitter is held at 154 in the same way.
    ''' </summary>
    Private Sub SplitContainerControl2_SplitterMoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerControl2.SplitterMoved
        SplitContainerControl2.SplitterPosition = 154
    End Sub

    Private Sub GridControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub editSelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editSelBtn.Click


    End Sub

    ''' <summary>
    ''' Copies the spin value into the month view's week count, so the visible weeks match the weeks
    ''' that refreshSchedBtn_Click walks.
    ''' </summary>
    Private Sub WeeksSpin_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WeeksSpin.EditValueChanged
        If WeeksSpin.Text > 0 Or WeeksSpin.Text < 5 Then
            capForecastSched.MonthView.WeekCount = WeeksSpin.Text
        Else
        End If
    End Sub
    ''' <summary>
    ''' Reads the hovered control's Text through late binding and falls back to "Help" when the
    ''' control has no Text or it is empty. It then passes the form name and control name to
    ''' ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelp As String
        Try
            sHelp = sender.text
        Catch ex As Exception
            sHelp = "Help"
        End Try
        If sHelp = "" Then sHelp = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sHelp, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree recursively, handling children before their parent, and attaches
    ''' DoHelp to the MouseHover event of every control at every depth.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Cont As Control
        For Each Cont In ParentCont.Controls
            If Cont.Controls.Count > 0 Then ItterateControls(Cont)
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Hooking the help handlers in Load runs the walk once, after the designer has created all
    ''' controls.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub



    Private Sub capForecastSched_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles capForecastSched.Click

    End Sub
End Class
