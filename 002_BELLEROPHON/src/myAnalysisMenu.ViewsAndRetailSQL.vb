' Rebuilds the analysis screen's date range and its three sales list views (retail, commercial and
' manufacturing) from either the chosen year and periods or a single week number. formStart fills
' the year and period drop-downs while gbupdate is raised, then calls UpdateViews once.
' UpdateViews puts this year's range in the Text of lDateFrom and lDateTo and the matching
' last-year range in their Tag. It then turns both ranges into SQL and hands each query to
' UpdateView, with UpdateSubTotals last. GetSQLRetail builds one SELECT with a row for each retail
' outlet and correlated subqueries for this-year and last-year figures.
Imports BELLEROPHON.s3GBCode

Partial Public Class myAnalysisMenu
    Inherits System.Windows.Forms.Form

    Private Sub UpdateViews()
        ' myView holds the date column every query filters on. c is reused: it is the count of
        ' wrapped weeks in period mode and the chosen week number in week mode.
        Dim myView, x As String, myDates As mDates, i, c As Int16
        Me.Cursor = Cursors.WaitCursor
        ' Raised while the screen is rebuilt, so changes made here to the drop-downs (such as
        ' refilling cbWeekNos) are not taken as user changes. It is cleared at the end even when a
        ' step fails, because the Catch below handles every error.
        gbupdate = True
        Try
            '---- GET DATE TYPE
            myView = ""
            If rbIntake.Checked = True Then
                myView = "s3ORDERS.ORDDATE"
            Else
                myView = "s3ORDERINFO.sACTDATE"
            End If
            '---- WORK OUT START & END DATES
            If Me.cbWeekNo.Checked = False Then
                ' Period mode. Text holds this year's bounds and Tag holds last year's. Both are
                ' read back with CDate when the SQL is built, so they must stay parseable date
                ' strings.
                myDates = GetDates(Me.cbYear.Text, Me.cbPeriodFrom.Text, Me.cbPeriodTo.Text)
                Me.lDateFrom.Text = myDates.mStart
                Me.lDateFrom.Tag = myDates.mStartLy
                Me.lDateTo.Text = myDates.mEnd
                Me.lDateTo.Tag = myDates.mEndLy
                Me.cbWeekNos.Items.Clear()
                Dim d1, dt As Int16
                d1 = WeekNumber(myDates.mStart)
                dt = WeekNumber(myDates.mEnd)
                ' The range crosses the year end. For d1 = 50 and dt = 2, c = 4, the loop adds 50,
                ' 51, 52, 1, and the line after it adds 2.
                If d1 > dt Then
                    c = 52 - d1 + dt
                    For i = 0 To c - 1
                        ' Rebasing d1 to 1 - i makes d1 + i equal 1 on this pass, so the following
                        ' passes count on from 1.
                        If d1 + i > 52 Then d1 = 1 - i
                        Me.cbWeekNos.Items.Add(d1 + i)
                    Next
                    Me.cbWeekNos.Items.Add(dt)
                Else
                    For i = d1 To dt
                        ' This branch adds trimmed strings, while the wrap branch above adds
                        ' numbers.
                        Me.cbWeekNos.Items.Add(Trim(Str(i)))
                    Next
                End If
                Try
                    ' Items(0) throws when the list is empty, and the empty Catch then leaves the
                    ' selection as it is.
                    Me.cbWeekNos.Text = Me.cbWeekNos.Items(0).ToString
                Catch ex As Exception

                End Try
            Else
                '--- WORK OUT WEEKS
                c = Val(Me.cbWeekNos.Text)
                Dim dt As Date
                Dim j As Int32
                Dim myGetBackToMon As Boolean = False
                Dim myDoNotSplit As Boolean = False
                Dim myIsThursday As Boolean = False
                Dim myD1 As Date
                Dim myD2 As Date
                Dim myO As Int32
                ' In each case dt comes out as Monday of week 1, so the test at the bottom passes
                ' and Exit For leaves on the first pass with myO = 1. Week 1 starts on the Monday
                ' of the week holding 1 Jan when 1 Jan falls Monday to Thursday, and on the
                ' following Monday otherwise, which is the ISO 8601 week rule.
                For myO = 1 To 7
                    If Me.cbUseThisYear.Checked = True Then
                        myD1 = "01/01/" & Format(Now, "yyyy")
                        ' If 1 Jan is Friday, Saturday or Sunday, it belongs to the previous
                        ' year's last week, and week 1 starts on the next Monday.
                        If myD1.DayOfWeek = DayOfWeek.Friday Or myD1.DayOfWeek = DayOfWeek.Saturday Or myD1.DayOfWeek = DayOfWeek.Sunday Then
                            myDoNotSplit = True
                        End If
                        ' A Thursday 1 Jan moves back three days to the Monday before it, which
                        ' keeps it inside week 1.
                        If myD1.DayOfWeek = DayOfWeek.Thursday Then
                            myD1 = myD1.AddDays(-3)
                            myIsThursday = True
                        End If
                        Select Case myD1.DayOfWeek
                            Case DayOfWeek.Friday : myD1 = myD1.AddDays(3)
                            Case DayOfWeek.Saturday : myD1 = myD1.AddDays(2)
                            Case DayOfWeek.Sunday : myD1 = myD1.AddDays(1)
                        End Select

                        ' Today's date cancels out of this step, so dt ends up on the Monday before
                        ' myD1. When 1 Jan is a Tuesday, that is Monday 31 Dec, and week 3 then
                        ' starts on 14 Jan.
                        If myD1.DayOfWeek <> DayOfWeek.Monday Then
                            myGetBackToMon = True
                            dt = Format(Now, "dd/MM/yyyy")
                            '--- GO BACK IN TO PREVIOUS MONDAY
                            j = DateDiff(DateInterval.Day, myD1, dt)
                            j = j + Weekday(myD1, FirstDayOfWeek.Monday) - 1
                            dt = dt.AddDays(-j)
                        Else
                            dt = myD1
                        End If
                        ' dt is always a Monday here, so this test always passes.
                        If Weekday(dt, FirstDayOfWeek.Monday) = 1 Then
                            If myGetBackToMon = True Then
                                dt = dt.AddDays((c - 1) * 7)
                            ElseIf myDoNotSplit = True Then
                                dt = dt.AddDays((c - 1) * 7)
                            ElseIf myIsThursday = False Then
                                '--- BROKEN SITUATION
                                myD2 = "0" & Trim(Str(myO)) & "/01/" & Format(Now, "yyyy")
                                ' This line is reached only when 1 Jan is itself a Monday. With
                                ' myO = 1, myD2 is 1 Jan, so the result equals dt plus (c - 1)
                                ' weeks. For example, c = 3 gives 15 Jan.
                                dt = Format(myD2.AddDays((c - 1) * 7), "dd/MM/yyyy")
                            Else
                                dt = dt.AddDays((c - 1) * 7)
                            End If
                            Exit For
                        End If


                    Else
                        ' This repeats the same rules, with the year taken from the first four
                        ' characters of cbYear instead of the current year.
                        myD1 = "01/01/" & Mid(Me.cbYear.Text, 1, 4)
                        If myD1.DayOfWeek = DayOfWeek.Friday Or myD1.DayOfWeek = DayOfWeek.Saturday Or myD1.DayOfWeek = DayOfWeek.Sunday Then
                            myDoNotSplit = True
                        End If
                        If myD1.DayOfWeek = DayOfWeek.Thursday Then
                            myD1 = myD1.AddDays(-3)
                            myIsThursday = True
                        End If
                        Select Case myD1.DayOfWeek
                            Case DayOfWeek.Friday : myD1 = myD1.AddDays(3)
                            Case DayOfWeek.Saturday : myD1 = myD1.AddDays(2)
                            Case DayOfWeek.Sunday : myD1 = myD1.AddDays(1)
                        End Select

                        If myD1.DayOfWeek <> DayOfWeek.Monday Then
                            myGetBackToMon = True
                            dt = Format(Now, "dd/MM/yyyy")
                            '--- GO BACK IN TO PREVIOUS MONDAY
                            j = DateDiff(DateInterval.Day, myD1, dt)
                            j = j + Weekday(myD1, FirstDayOfWeek.Monday) - 1
                            dt = dt.AddDays(-j)
                        Else
                            dt = myD1
                        End If
                        If Weekday(dt, FirstDayOfWeek.Monday) = 1 Then
                            If myGetBackToMon = True Then
                                dt = dt.AddDays((c - 1) * 7)
                            ElseIf myDoNotSplit = True Then
                                dt = dt.AddDays((c - 1) * 7)
                            ElseIf myIsThursday = False Then
                                '--- BROKEN SITUATION
                                myD2 = "0" & Trim(Str(myO)) & "/01/" & Mid(Me.cbYear.Text, 1, 4)
                                dt = Format(myD2.AddDays((c - 1) * 7), "dd/MM/yyyy")
                            Else
                                dt = dt.AddDays((c - 1) * 7)
                            End If
                            Exit For
                        End If

                    End If
                Next

                ' The range runs from the Monday dt to the Sunday six days later. The Tags move
                ' both ends back one calendar year, so they keep the day and month but not the
                ' weekday; AddYears turns 29 Feb into 28 Feb.
                Me.lDateFrom.Text = Format(dt, "dd/MM/yyyy")
                '--- DISPLAY FROM DATE LY
                Me.lDateFrom.Tag = Format(dt.AddYears(-1), "dd/MM/yyyy")
                Me.lDateTo.Text = Format(dt.AddDays(6), "dd/MM/yyyy")
                '--- DISPLAY TO DATE LY
                Me.lDateTo.Tag = Format(dt.AddDays(6).AddYears(-1), "dd/MM/yyyy")
            End If

            '--- UPDATE : RETAIL
            x = GetSQLRetail(myView, Format(CDate(Me.lDateFrom.Text), "MM/dd/yyyy "), Format(CDate(Me.lDateTo.Text), "MM/dd/yyyy 23:59:59"), Format(CDate(Me.lDateFrom.Tag), "MM/dd/yyyy"), Format(CDate(Me.lDateTo.Tag), "MM/dd/yyyy 23:59:59"))
            ' The queries take month-first dates. Each upper bound carries 23:59:59 so that orders
            ' on the last day are counted, and each lower bound starts at midnight.
            Call Me.UpdateView(Me.lvRet, x, "Retail")

            '--- UPDATE COMMERCIAL
            x = GetSQLCommMan("'B','S','D','T','I','G','U','O'", myView, Format(CDate(Me.lDateFrom.Text), "MM/dd/yyyy"), Format(CDate(Me.lDateTo.Text), "MM/dd/yyyy 23:59:59"), Format(CDate(Me.lDateFrom.Tag), "MM/dd/yyyy"), Format(CDate(Me.lDateTo.Tag), "MM/dd/yyyy 23:59:59"))
            ' Commercial passes eight quoted division codes and manufacturing only 'M'. Both use
            ' the same this-year and last-year bounds as retail.
            Call Me.UpdateView(Me.lvComm, x, "Commercial")

            '--- UPDATE MANUFACTURING
            x = GetSQLCommMan("'M'", myView, Format(CDate(Me.lDateFrom.Text), "MM/dd/yyyy"), Format(CDate(Me.lDateTo.Text), "MM/dd/yyyy 23:59:59"), Format(CDate(Me.lDateFrom.Tag), "MM/dd/yyyy"), Format(CDate(Me.lDateTo.Tag), "MM/dd/yyyy 23:59:59"))
            Call Me.UpdateView(Me.lvMan, x, "Manufacturing")

            ' Runs after all three lists are refilled.
            Call UpdateSubTotals()

        Catch ex As Exception
            ' Not while the designer ticks This Year, before myDad is set.
            If myDad IsNot Nothing Then cMsgBoxOK("OK", ex.Message, "Error", True, True)
        End Try
        ' Also reached after the Catch, so the flag and the cursor are always restored.
        gbupdate = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Adds 2 for each leap year from myDateFrom's year to myDateTo's year inclusive, then takes 2
    ''' off when both dates share a year. Both dates in one leap year gives 0, and both in one
    ''' ordinary year gives -2. A leap year followed by the next year gives 2.
    ''' </summary>
    Private Function ReturnLeapDays(ByVal myDateFrom As Date, ByVal myDateTo As Date) As Int32
        Dim i, j As Int32
        Dim mcount As Int32
        Dim d1, d2 As Int32
        Dim myLeapyear As Boolean
        mcount = 0
        d1 = myDateFrom.Year
        d2 = myDateTo.Year

        i = 0


        j = 0
        ' myDateFrom.Year + j always equals i. If the from year is later than the to year, the
        ' loop never runs and the result is 0.
        For i = d1 To d2
            myLeapyear = Date.IsLeapYear(myDateFrom.Year + j)
            If myLeapyear = True Then
                mcount = mcount + 2
            End If
            j = j + 1
        Next
        If d1 = d2 Then
            mcount = mcount - 2
        End If
        Return mcount
    End Function


    ''' <summary>
    ''' Fills the selectors and shows the current period's figures.
    ''' </summary>
    Public Sub formStart()
        gbupdate = True
        ' The year and period lists are filled before their Text is set. CalcPeriodNo runs ahead
        ' of the reads of myPeriodYear and myCurrentPeriod below.
        Call CalcPeriodNo()
        Call getYears()
        Call getPeriods()

        Me.cbYear.Text = myPeriodYear
        Me.cbPeriodFrom.Text = myCurrentPeriod
        ' The flag is cleared before UpdateViews, which raises and clears it itself. Setting Text
        ' above while the flag was up kept those changes from being taken as user changes.
        gbupdate = False
        Call Me.UpdateViews()

    End Sub

    '------------------------------------------------------------------------
    '---- RETAIL SQL

    Private Function GetSQLRetail(ByVal myDateType As String, ByVal dFrom As String, ByVal dTo As String, ByVal dFromLY As String, ByVal dToLY As String) As String
        ' These order-type values are matched against s3ORDERTYPE.sLEVEL5 and sLEVEL2 in every
        ' subquery, and both must match.
        Dim strRetailFURN As String = "27377427"
        Dim strRetailAPPL As String = "27377439"
        Dim myRet As String = ""
        ' There are 127 pieces. Even indexes hold fixed SQL text and odd indexes hold the values.
        ' Every value is concatenated as it is, so the date strings sit inside quotes in the text,
        ' and the status constants must already be valid SQL literals. Keep the index pairs in
        ' step when editing.
        Dim mySQL(126) As String
        ' FURN sums furniture, tile and floor prices for this outlet's orders in the this-year
        ' range, filtered by order type and the three order statuses.
        mySQL(0) = "SELECT s3SALESOUTLETS.NAME, (SELECT     CONVERT(decimal(12, 2),  SUM(ISNULL(s3ORDERPRICE.sFURN,0)+ISNULL(s3ORDERPRICE.sTILE,0) + ISNULL(s3ORDERPRICE.sFLOOR,0)) ) AS oPRICE FROM          s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE   ((s3ORDERTYPE.sLEVEL5="
        mySQL(1) = strRetailAPPL : mySQL(2) = ") AND s3ORDERTYPE.sLEVEL2="
        mySQL(3) = strRetailFURN : mySQL(4) = ") AND   ("
        mySQL(5) = myDateType : mySQL(6) = " >= '"
        mySQL(7) = dFrom : mySQL(8) = "') AND ("
        mySQL(9) = myDateType : mySQL(10) = " <= '"
        mySQL(11) = dTo : mySQL(12) = "') AND  (s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID) AND s3ORDERS.ORDSTATUS IN ("
        mySQL(13) = cnstDELIVERED : mySQL(14) = ","
        mySQL(15) = cnstLIVEORDER : mySQL(16) = ","
        ' SOLIDSURF uses the same filters on the solid-surface price alone.
        mySQL(17) = cnstCOMPORDER : mySQL(18) = ")) AS FURN, (SELECT     CONVERT(decimal(12, 2),  SUM(ISNULL(s3ORDERPRICE.sSOLIDSURF,0)) ) AS oPRICE FROM          s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID  WHERE     ((s3ORDERTYPE.sLEVEL5="
        mySQL(19) = strRetailAPPL : mySQL(20) = ") AND s3ORDERTYPE.sLEVEL2="
        mySQL(21) = strRetailFURN : mySQL(22) = ") AND    ("
        mySQL(23) = myDateType : mySQL(24) = " >= '"
        mySQL(25) = dFrom : mySQL(26) = "') AND ("
        mySQL(27) = myDateType : mySQL(28) = " <= '"
        mySQL(29) = dTo : mySQL(30) = "') AND  (s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID) AND s3ORDERS.ORDSTATUS IN ("
        mySQL(31) = cnstDELIVERED : mySQL(32) = ","
        mySQL(33) = cnstLIVEORDER : mySQL(34) = ","
        ' OTHER sums the fitting, tile-fit, floor-fit, carriage, load, cover and the remaining
        ' service price fields.
        mySQL(35) = cnstCOMPORDER : mySQL(36) = ")) AS SOLIDSURF, (SELECT     CONVERT(decimal(12, 2),  SUM(ISNULL(s3ORDERPRICE.sFITT,0) + ISNULL(s3ORDERPRICE.sENV,0)  + ISNULL(s3ORDERPRICE.sTILEFIT,0) + ISNULL(s3ORDERPRICE.sFLOORFIT,0) + ISNULL(s3ORDERPRICE.sPARTP,0) + ISNULL(s3ORDERPRICE.sCARR,0) + ISNULL(s3ORDERPRICE.sLOAD,0) + ISNULL(s3ORDERPRICE.sCOVER,0)) ) AS oPRICE FROM          s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE      ((s3ORDERTYPE.sLEVEL5="
        mySQL(37) = strRetailAPPL : mySQL(38) = ") AND s3ORDERTYPE.sLEVEL2="
        mySQL(39) = strRetailFURN : mySQL(40) = ") AND   ("
        mySQL(41) = myDateType : mySQL(42) = " >= '"
        mySQL(43) = dFrom : mySQL(44) = "') AND ("
        mySQL(45) = myDateType : mySQL(46) = " <= '"
        mySQL(47) = dTo : mySQL(48) = "') AND  (s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID) AND s3ORDERS.ORDSTATUS IN ("
        mySQL(49) = cnstDELIVERED : mySQL(50) = ","
        mySQL(51) = cnstLIVEORDER : mySQL(52) = ","
        ' APPL sums the appliance price and its ex-VAT field.
        mySQL(53) = cnstCOMPORDER : mySQL(54) = ")) AS OTHER, (SELECT     CONVERT(decimal(12, 2),  SUM(ISNULL(s3ORDERPRICE.sAPPL,0) + ISNULL(s3ORDERPRICE.sAPPLexVat,0) ) ) AS oPRICE FROM          s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE      ((s3ORDERTYPE.sLEVEL5="
        mySQL(55) = strRetailAPPL : mySQL(56) = ") AND s3ORDERTYPE.sLEVEL2="
        mySQL(57) = strRetailFURN : mySQL(58) = ") AND   ("
        mySQL(59) = myDateType : mySQL(60) = " >= '"
        mySQL(61) = dFrom : mySQL(62) = "') AND ("
        mySQL(63) = myDateType : mySQL(64) = " <= '"
        mySQL(65) = dTo : mySQL(66) = "') AND  (s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID) AND s3ORDERS.ORDSTATUS IN ("
        mySQL(67) = cnstDELIVERED : mySQL(68) = ","
        mySQL(69) = cnstLIVEORDER : mySQL(70) = ","
        ' UNITS sums line quantities from s3ORDERDETAIL for stock type codes '12' or '1'. It has
        ' no CONVERT or ISNULL, unlike the price columns.
        mySQL(71) = cnstCOMPORDER : mySQL(72) = ")) AS APPL, (SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM          s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE     ((s3ORDERTYPE.sLEVEL5="
        mySQL(73) = strRetailAPPL : mySQL(74) = ") AND s3ORDERTYPE.sLEVEL2="
        mySQL(75) = strRetailFURN : mySQL(76) = ") AND  ((s3STOCKTYPES.sTYPECODE = '12') OR (s3STOCKTYPES.sTYPECODE = '1')) AND ("
        mySQL(77) = myDateType : mySQL(78) = " >= '"
        mySQL(79) = dFrom : mySQL(80) = "') AND  ("
        mySQL(81) = myDateType : mySQL(82) = " <= '"
        mySQL(83) = dTo : mySQL(84) = "') AND (s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID) AND s3ORDERS.ORDSTATUS IN ("
        mySQL(85) = cnstDELIVERED : mySQL(86) = ","
        mySQL(87) = cnstLIVEORDER : mySQL(88) = ","
        ' TOTLY switches to the last-year bounds and adds FURN, APPL, tile, floor and
        ' solid-surface prices together. It leaves out the fields summed in OTHER.
        mySQL(89) = cnstCOMPORDER : mySQL(90) = ")) AS UNITS, (SELECT     CONVERT(decimal(12, 2),  SUM(ISNULL(s3ORDERPRICE.sFURN,0) +ISNULL(s3ORDERPRICE.sAPPL,0) +ISNULL(s3ORDERPRICE.sTILE,0) + ISNULL(s3ORDERPRICE.sFLOOR,0)  + ISNULL(s3ORDERPRICE.sSOLIDSURF,0)) ) AS oPRICE FROM          s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE     ((s3ORDERTYPE.sLEVEL5="
        mySQL(91) = strRetailAPPL : mySQL(92) = ") AND s3ORDERTYPE.sLEVEL2="
        mySQL(93) = strRetailFURN : mySQL(94) = ") AND    ("
        mySQL(95) = myDateType : mySQL(96) = " >= '"
        mySQL(97) = dFromLY : mySQL(98) = "') AND ("
        mySQL(99) = myDateType : mySQL(100) = " <= '"
        mySQL(101) = dToLY : mySQL(102) = "') AND  (s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID) AND s3ORDERS.ORDSTATUS IN ("
        mySQL(103) = cnstDELIVERED : mySQL(104) = ","
        mySQL(105) = cnstLIVEORDER : mySQL(106) = ","
        ' UNITSLY repeats the UNITS count over the last-year bounds.
        mySQL(107) = cnstCOMPORDER : mySQL(108) = ")) AS TOTLY, (SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM          s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE      ((s3ORDERTYPE.sLEVEL5="
        mySQL(109) = strRetailAPPL : mySQL(110) = ") AND s3ORDERTYPE.sLEVEL2="
        mySQL(111) = strRetailFURN : mySQL(112) = ") AND  ((s3STOCKTYPES.sTYPECODE = '12') OR (s3STOCKTYPES.sTYPECODE = '1')) AND ("
        mySQL(113) = myDateType : mySQL(114) = " >= '"
        mySQL(115) = dFromLY : mySQL(116) = "') AND  ("
        mySQL(117) = myDateType : mySQL(118) = " <= '"
        mySQL(119) = dToLY : mySQL(120) = "') AND (s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID) AND s3ORDERS.ORDSTATUS IN ("
        mySQL(121) = cnstDELIVERED : mySQL(122) = ","
        mySQL(123) = cnstLIVEORDER : mySQL(124) = ","
        ' The outer query returns one row for each outlet whose customer type has DIVISIONCODE
        ' 'R'. An outlet with no matching orders gets NULL in a column, because SUM over no rows
        ' is NULL. SQL Server sorts NULL lowest, so those outlets come last under FURN DESC.
        mySQL(125) = cnstCOMPORDER : mySQL(126) = ")) AS UNITSLY FROM s3SALESOUTLETS WHERE     s3SALESOUTLETS.TYPE IN (SELECT SYSID from s3CUSTOMERTYPES where DIVISIONCODE='R') ORDER BY FURN DESC"


        ' The output column order is NAME, FURN, SOLIDSURF, OTHER, APPL, UNITS, TOTLY, UNITSLY.
        myRet = String.Concat(mySQL)
        Return myRet
    End Function

End Class
