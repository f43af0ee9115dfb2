''' <summary>
''' Builds a division-by-division intake or output analysis for either a range of accounting periods
''' or a single week, next to the matching range a year earlier. Period boundaries come from
''' agACCOUNTPERIODS. CalcPeriodNo finds today's period and popCombos fills the year and period
''' pickers. Every change of a picker or check box runs setDates, which looks up the date range and
''' then calls popWeekNo. popWeekNo either lists the week numbers in that range or, in week mode,
''' replaces the range with a calculated Monday-to-Sunday week. The run button reads the shared
''' current and last-year date fields, creates one ucAnalCont per division listed in
''' AGINTAKEANALYSIS2, stacks them in the scroll area, and sums their totals into grand totals with
''' percentage changes, while a second button captures the first tab page as a bitmap and prints it
''' landscape on one page.
''' </summary>
Public Class frmIntakeAnalysis
    ''' <summary>
    ''' Supplies both database connections, myConnection for the ADODB recordsets and
    ''' myOleConnection for the OleDb commands, so it must be assigned before any lookup runs. It is
    ''' also handed on to each ucAnalCont and to the help and screen-tracking calls.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Used only on disposal, where its bIntakeAna flag is cleared.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Set by CalcPeriodNo to today's period number. It stays 0 until that runs, and popCombos uses
    ''' it as the default for both period pickers.
    ''' </summary>
    Private myCurrentPeriod As Short = 0
    Private myPeriodStartDate As Date
    Private myPeriodEndDate As Date
    Private myPeriodYear As String
    ''' <summary>
    ''' Start of period 1 in the same year as today's period, found in CalcPeriodNo's second pass.
    ''' </summary>
    Private myPeriodOneStartDate As Date

    ''' <summary>
    ''' Current and last-year ranges shared across the form. setDates, popWeekNo and lookUpWeekLY
    ''' write them, and the run button passes them to each division control.
    ''' </summary>
    Dim startDate As Date
    Dim endDate As Date
    Dim startDateLY As Date
    Dim endDateLY As Date
    ''' <summary>
    ''' Passed to each division control; RadioGroup1 switches it between Intake and Output.
    ''' </summary>
    Dim reportType As String = "Intake"

    ''' <summary>
    ''' Running sums of each division control's totals, reset at the start of every run so repeated
    ''' runs don't accumulate.
    ''' </summary>
    Dim grandTotFin As Integer
    Dim grandTotStat As Integer
    Dim grandTotFinLY As Integer
    Dim grandTotStatLY As Integer

    ''' <summary>
    ''' Gate for the run button: it is true only when the last period lookup made by setDates found
    ''' a row.
    ''' </summary>
    Dim bDatesCreated As Boolean = False
    ''' <summary>
    ''' Fills the financial-year picker with every distinct year and both period pickers with every
    ''' distinct period number, then selects today's period and year and refreshes the week list.
    ''' The defaults are applied only when the period query returns rows, and unless CalcPeriodNo
    ''' has run first, myCurrentPeriod is still 0.
    ''' </summary>
    Public Sub popCombos()

        cbFinYear.Properties.Items.Clear()

        Dim nSQL As String
        Dim rsTemp As New ADODB.Recordset

        rsTemp.ActiveConnection = myDad.myConnection
        nSQL = "Select distinct(pYear) from agACCOUNTPERIODS"

        rsTemp.Open(nSQL)
        If Not rsTemp.EOF Then
            Do While Not rsTemp.EOF
                cbFinYear.Properties.Items.Add(rsTemp.Fields("pYear").Value)
                rsTemp.MoveNext()
            Loop
        End If
        rsTemp.Close()

        nSQL = "Select distinct(pPeriodNo) from agACCOUNTPERIODS"
        rsTemp.Open(nSQL)
        If Not rsTemp.EOF Then
            Do While Not rsTemp.EOF
                cbPerFrom.Properties.Items.Add(rsTemp.Fields("pPeriodNo").Value)

                cbPerTo.Properties.Items.Add(rsTemp.Fields("pPeriodNo").Value)
                rsTemp.MoveNext()
            Loop
            cbPerFrom.SelectedText = myCurrentPeriod
            cbPerTo.SelectedText = myCurrentPeriod
            ' getCurrYear asks the server for the year whose period contains today, and gives
            ' Nothing when no period does.
            cbFinYear.SelectedText = getCurrYear()
            ' popWeekNo works from whatever startDate and endDate currently hold.
            popWeekNo()
        End If
        rsTemp.Close()
    End Sub
    ''' <summary>
    ''' Declared WithEvents so the PrintPage handler below is attached to whichever PrintDocument is
    ''' assigned here.
    ''' </summary>
    Private WithEvents m_PrintDocument As Printing.PrintDocument
    Private m_PrintBitmap As Bitmap
    ''' <summary>
    ''' GDI raster operation that copies source pixels straight to the destination.
    ''' </summary>
    Const SRCCOPY = &HCC0020
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean

    ''' <summary>
    ''' Copies what XtraTabPage1 shows on screen into a bitmap of its display size. A Graphics for
    ''' the page is the source, a Graphics over the new bitmap is the target, and BitBlt moves the
    ''' pixels between their device contexts. A copy is written to pic.bmp under cnstFILEPATH before
    ''' the bitmap is returned.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim formGraphics As Graphics
        Dim formImage As Bitmap
        Dim g As Graphics
        Dim tgtHDC As IntPtr
        Dim srcHDC As IntPtr

        formGraphics = XtraTabPage1.CreateGraphics
        formImage = New Bitmap(XtraTabPage1.DisplayRectangle.Width, (XtraTabPage1.DisplayRectangle.Height), formGraphics)
        g = Graphics.FromImage(formImage)

        tgtHDC = g.GetHdc
        srcHDC = formGraphics.GetHdc

        BitBlt(tgtHDC, 0, 0, XtraTabPage1.DisplayRectangle.Width, (XtraTabPage1.DisplayRectangle.Height), srcHDC, 0, 0, SRCCOPY)
        ' Both device contexts are released before either Graphics is disposed, because a Graphics
        ' can't be drawn on or cleanly disposed while its HDC is held.
        formGraphics.ReleaseHdc(srcHDC)
        g.ReleaseHdc(tgtHDC)
        formGraphics.Dispose()
        g.Dispose()

        formImage.Save(cnstFILEPATH & "pic.bmp")
        Return formImage
    End Function
    ''' <summary>
    ''' Draws the captured bitmap unscaled at the page's top-left corner and ends the job after one
    ''' page, so anything beyond the printable area is cut off.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage

        e.Graphics.DrawImage(Me.m_PrintBitmap, 0, 0)

        e.HasMorePages = False

    End Sub
    ''' <summary>
    ''' Returns the pYear of the period whose start and end enclose the server's current date.
    ''' ExecuteScalar gives the first column of the first row, or Nothing when no period matches.
    ''' </summary>
    Function getCurrYear() As String
        Dim cmd As New OleDb.OleDbCommand

        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "select pYear from agaccountperiods where getDate() between pperiodStart and pPeriodEnd"

        Return cmd.ExecuteScalar


    End Function
    ''' <summary>
    ''' Clears the parent's bIntakeAna flag and removes this screen's record through DelUserScreen,
    ''' using the form's Tag. Each step has its own empty Try, so a failure in one, such as myMum
    ''' not being set, doesn't stop the other or the disposal.
    ''' </summary>
    Private Sub frmIntakeAnalysis_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            myMum.bIntakeAna = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(Me.Tag, myDad)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Finds today's accounting period in two passes over agACCOUNTPERIODS. The first pass records
    ''' the number, bounds and year of any period whose start and end enclose today, and the second
    ''' finds period 1 of that year and keeps its start. Rows with no start date are skipped in both
    ''' passes. If several periods match, the last one read wins; if none does, the fields keep
    ''' their earlier values.
    ''' </summary>
    Public Sub CalcPeriodNo()


        Dim nSQL As String
        Dim rsTemp As New ADODB.Recordset
        Dim queryDate As Date
        Dim counter As Integer


        ' This is today at midnight, so the comparison includes the period's start day.
        queryDate = Now.Date

        nSQL = "SELECT * FROM agACCOUNTPERIODS"

        ' A keyset cursor is opened so RecordCount gives the real row count both For loops depend
        ' on, since a forward-only cursor reports -1; it also allows the MoveFirst below.
        rsTemp.Open(nSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If rsTemp.RecordCount > 0 Then
            For counter = 1 To rsTemp.RecordCount

                If rsTemp.Fields("pPERIODSTART").Value Is System.DBNull.Value Then
                Else
                    If queryDate >= rsTemp.Fields("pPERIODSTART").Value And queryDate <= rsTemp.Fields("pPERIODEND").Value Then
                        myCurrentPeriod = rsTemp.Fields("pPERIODNO").Value
                        myPeriodStartDate = rsTemp.Fields("pPERIODSTART").Value
                        myPeriodEndDate = rsTemp.Fields("pPERIODEND").Value
                        myPeriodYear = rsTemp.Fields("pYEAR").Value

                    End If
                End If
                rsTemp.MoveNext()
            Next
            ' Rewinds for the second pass, which needs the myPeriodYear found in the first.
            rsTemp.MoveFirst()
            For counter = 1 To rsTemp.RecordCount

                If rsTemp.Fields("pPERIODSTART").Value Is System.DBNull.Value Then
                Else
                    If rsTemp.Fields("pYEAR").Value = myPeriodYear And _
                        rsTemp.Fields("pPERIODNO").Value = 1 Then
                        myPeriodOneStartDate = rsTemp.Fields("pPERIODSTART").Value

                    End If
                End If
                rsTemp.MoveNext()
            Next
        End If
        rsTemp.Close()


    End Sub
    Public Sub popReportGrids()

        Dim sSQL As String

        sSQL = "Select * from agINTAKEANALYSIS"
        Dim ds As New DataTable("Values")


    End Sub

    ''' <summary>
    ''' Attaches the hover help handler to every control once the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Works out startDate and endDate from the pickers, plus the matching last-year range, then
    ''' calls popWeekNo. In week mode the selected week number is looked up as a period number;
    ''' otherwise the start of the From period and the end of the To period are used. With
    ''' chUsePeriodNum set, last year's range comes from the same period numbers in the previous
    ''' financial year; otherwise it is the current range shifted back one year. Each lookup
    ''' overwrites bDatesCreated, so the flag reflects the last query run.
    ''' </summary>
    Public Sub setDates()

        Dim nSQL As String = ""
        Dim rsTemp As New ADODB.Recordset
        Dim fin As String = ""

        rsTemp.ActiveConnection = myDad.myConnection
        ' fin names the previous financial year. A label longer than four characters is treated as
        ' a split year, so 'Y/Y+1' becomes 'Y-1/Y' from its first four digits, while a plain year
        ' Y becomes Y-1.
        If cbFinYear.Text.Length > 4 Then
            fin = CInt(Mid(cbFinYear.Text, 1, 4)) - 1 & "/" & Mid(cbFinYear.Text, 1, 4)
        Else
            fin = CInt(Val(cbFinYear.Text)) - 1
        End If

        If chWeekNo.CheckState = CheckState.Checked Then
            ' Quotes in the year are doubled so it stays one SQL string literal, and the period is
            ' inserted as a number.
            nSQL = "SELECT pPERIODSTART, pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(cbFinYear.Text), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbWeek.Text)
            rsTemp.Open(nSQL)
            If Not rsTemp.EOF Then
                rsTemp.MoveFirst()
                startDate = rsTemp.Fields("pPERIODSTART").Value
                endDate = rsTemp.Fields("pPERIODEND").Value
                bDatesCreated = True
            Else
                bDatesCreated = False
            End If
            rsTemp.Close()

            If chUsePeriodNum.Checked = True Then
                nSQL = "SELECT pPERIODSTART, pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(fin), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbWeek.Text)
                rsTemp.Open(nSQL)
                If Not rsTemp.EOF Then
                    rsTemp.MoveFirst()
                    startDateLY = rsTemp.Fields("pPERIODSTART").Value
                    endDateLY = rsTemp.Fields("pPERIODEND").Value
                    bDatesCreated = True
                Else
                    bDatesCreated = False
                End If
                rsTemp.Close()
            Else
                ' AddYears keeps the day and month, moving 29 February to 28 February.
                startDateLY = startDate.AddYears(-1)
                endDateLY = endDate.AddYears(-1)
                bDatesCreated = True
            End If

        Else

            nSQL = "SELECT pPERIODSTART, pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(cbFinYear.Text), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbPerFrom.Text)

            rsTemp.Open(nSQL)

            If Not rsTemp.EOF Then

                rsTemp.MoveFirst()

                ' Comparing the two texts lets a single-period range use only the row already
                ' open.
                If cbPerTo.Text = cbPerFrom.Text Then
                    startDate = rsTemp.Fields("pPERIODSTART").Value
                    endDate = rsTemp.Fields("pPERIODEND").Value
                    bDatesCreated = True
                    rsTemp.Close()

                    If chUsePeriodNum.Checked = True Then
                        nSQL = "SELECT pPERIODSTART, pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(fin), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbPerFrom.Text)
                        rsTemp.Open(nSQL)
                        If Not rsTemp.EOF Then
                            rsTemp.MoveFirst()
                            startDateLY = rsTemp.Fields("pPERIODSTART").Value
                            endDateLY = rsTemp.Fields("pPERIODEND").Value
                            bDatesCreated = True
                            rsTemp.Close()
                        Else
                            bDatesCreated = False
                            rsTemp.Close()
                        End If

                    Else
                        startDateLY = startDate.AddYears(-1)
                        endDateLY = endDate.AddYears(-1)
                        bDatesCreated = True

                    End If

                Else

                    ' For a multi-period range, the start comes from the From row and the end from
                    ' a second query on the To period.
                    startDate = rsTemp.Fields("pPERIODSTART").Value
                    rsTemp.Close()
                    rsTemp.Open("SELECT pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(cbFinYear.Text), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbPerTo.Text))
                    If Not rsTemp.EOF Then
                        rsTemp.MoveFirst()
                        endDate = rsTemp.Fields("pPERIODEND").Value
                        bDatesCreated = True
                    Else
                        bDatesCreated = False
                    End If
                    rsTemp.Close()

                    If chUsePeriodNum.Checked = True Then
                        rsTemp.Open("SELECT pPERIODSTART FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(fin), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbPerFrom.Text))
                        If Not rsTemp.EOF Then
                            rsTemp.MoveFirst()
                            startDateLY = rsTemp.Fields("pPERIODSTART").Value
                            bDatesCreated = True
                        Else
                            bDatesCreated = False
                        End If
                        rsTemp.Close()

                        nSQL = "SELECT pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(fin), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbPerTo.Text)
                        rsTemp.Open(nSQL)
                        If Not rsTemp.EOF Then
                            rsTemp.MoveFirst()
                            endDateLY = rsTemp.Fields("pPERIODEND").Value
                            bDatesCreated = True
                            rsTemp.Close()
                        Else
                            bDatesCreated = False
                            rsTemp.Close()
                        End If
                    Else
                        startDateLY = startDate.AddYears(-1)
                        endDateLY = endDate.AddYears(-1)
                        bDatesCreated = True
                    End If
                End If

            Else
                bDatesCreated = False
            End If


        End If

        ' popWeekNo runs after every lookup. Outside week mode it rebuilds the week list for the
        ' new range; in week mode it overwrites the range with the calculated week.
        popWeekNo()

    End Sub
    ''' <summary>
    ''' Does one of two jobs depending on chWeekNo. Unchecked, it fills cbWeek with the week numbers
    ''' from WeekNumber(startDate) to WeekNumber(endDate) and selects the first. Checked, it turns
    ''' the chosen week number into a Monday-to-Sunday range counted from the first Monday-based
    ''' week of the current or chosen year, writes startDate and endDate, derives last year's range,
    ''' and shows both ranges in LabelControl4.
    ''' </summary>
    Public Sub popWeekNo()

        If chWeekNo.Checked = False Then
            cbWeek.Properties.Items.Clear()

            Dim weeks As Short
            Dim startWk As Short = WeekNumber(startDate)
            Dim endWk As Short = WeekNumber(endDate)
            Dim i As Short


            ' A start week above the end week means the range crosses the year end, with 52 weeks
            ' per year assumed. Example: weeks 50 to 2 give weeks = 4, which adds 50, 51 and 52.
            ' At i = 3 the total 53 passes 52, so startWk is reset to -2 and the item added is 1.
            ' Week 2 is added after the loop.
            If startWk > endWk Then
                weeks = 52 - startWk + endWk
                For i = 0 To weeks - 1

                    If startWk + i > 52 Then
                        startWk = 1 - i

                    End If

                    cbWeek.Properties.Items.Add(startWk + i)
                Next
                cbWeek.Properties.Items.Add(endWk)

            Else

                For i = startWk To endWk
                    cbWeek.Properties.Items.Add(Trim(Str(i)))
                Next
            End If

            Try
                ' The Try covers an empty list, where Items(0) raises an error.
                cbWeek.Text = cbWeek.Properties.Items(0).ToString
            Catch ex As Exception

            End Try
        Else

            Dim i As Integer
            ' Val gives 0 for empty or non-numeric text, and a week of 0 lands on the week before
            ' week 1.
            Dim thisWeek As Short = Val(cbWeek.Text)
            Dim d1 As Date
            Dim d2 As Date
            Dim bFriSta As Boolean = False
            Dim bFriStaTh As Boolean = False
            Dim bFriFound As Boolean = False

            ' After the adjustments below, d2 is always a Monday, so the loop leaves through Exit
            ' For on its first pass, with i equal to 1.
            For i = 1 To 7

                If chUseThisYear.Checked = True Then


                    ' CDate reads this string under the current culture; because day and month are
                    ' both 01, their order doesn't matter.
                    d1 = CDate("01/01/" & Format(Now, "yyyy"))

                    ' Week 1 starts on a Monday near 1 January. Friday, Saturday and Sunday move
                    ' forward to the next Monday, Thursday moves back three days to Monday, and
                    ' Monday stays. Tuesday and Wednesday are handled below by stepping back to the
                    ' Monday before.
                    If d1.DayOfWeek = DayOfWeek.Friday Or d1.DayOfWeek = DayOfWeek.Saturday Or d1.DayOfWeek = DayOfWeek.Sunday Then
                        bFriSta = True
                    End If
                    If d1.DayOfWeek = DayOfWeek.Thursday Then
                        d1 = d1.AddDays(-3)
                        bFriStaTh = True
                    End If
                    Select Case d1.DayOfWeek
                        Case DayOfWeek.Friday
                            d1 = d1.AddDays(3)
                        Case DayOfWeek.Saturday
                            d1 = d1.AddDays(2)
                        Case DayOfWeek.Sunday
                            d1 = d1.AddDays(1)
                    End Select

                    If d1.DayOfWeek <> DayOfWeek.Monday Then
                        bFriFound = True

                        ' d2 is the Monday before d1. Example: if 1 January is a Tuesday, d1 stays on
                        ' that Tuesday and d2 becomes Monday 31 December.
                        d2 = d1.AddDays(1 - Weekday(d1, FirstDayOfWeek.Monday))
                    Else
                        d2 = d1
                    End If

                    ' Example: if 1 January is a Friday, d1 moves to Monday 4 January and bFriSta
                    ' is set, so week 3 starts on Monday 18 January and ends on Sunday 24 January.
                    If Weekday(d2, FirstDayOfWeek.Monday) = 1 Then
                        If bFriFound Then
                            d2 = d2.AddDays(((thisWeek - 1) * 7))

                        ElseIf bFriSta Then
                            d2 = d2.AddDays(((thisWeek - 1) * 7))

                        ElseIf Not bFriStaTh Then
                            Dim datePt1 As Date

                            ' Reached only when 1 January is itself a Monday. With i = 1 the
                            ' string is 01/01 of the year, so the result equals d2 plus the week
                            ' offset.
                            datePt1 = CDate("0" & Trim(Str(i)) & "/01/" & Format(Now, "yyyy"))

                            d2 = CDate(Format(datePt1.AddDays(((thisWeek - 1) * 7)), "dd/MM/yyyy"))
                        Else
                            d2 = d2.AddDays(((thisWeek - 1) * 7))
                        End If
                        Exit For
                    End If

                    startDate = CDate(Format(d2, "dd/MM/yyyy"))
                    endDate = CDate(Format(d2.AddDays(6), "dd/MM/yyyy"))

                    If chUsePeriodNum.Checked = False Then
                        startDateLY = CDate(Format(d2.AddYears(-1), "dd/MM/yyyy"))
                        endDateLY = CDate(Format(d2.AddDays(6).AddYears(-1), "dd/MM/yyyy"))
                    Else
                        lookUpWeekLY()
                    End If

                    LabelControl4.Visible = True
                    LabelControl4.Text = "Dates: " & Format(startDate, "dd/MM/yyyy") & " to " & Format(endDate, "dd/MM/yyyy") & Environment.NewLine & "LY Dates: " & Format(startDateLY, "dd/MM/yyyy") & " to " & Format(endDateLY, "dd/MM/yyyy")
                Else

                    ' Takes the first four characters of the picked year, so a split label uses
                    ' its first year for the week calendar.
                    d1 = CDate("01/01/" & Mid(cbFinYear.Text, 1, 4))

                    If d1.DayOfWeek = DayOfWeek.Friday Or d1.DayOfWeek = DayOfWeek.Saturday Or d1.DayOfWeek = DayOfWeek.Sunday Then
                        bFriSta = True
                    End If
                    If d1.DayOfWeek = DayOfWeek.Thursday Then
                        d1 = d1.AddDays(-3)
                        bFriStaTh = True
                    End If
                    Select Case d1.DayOfWeek
                        Case DayOfWeek.Friday
                            d1 = d1.AddDays(3)
                        Case DayOfWeek.Saturday
                            d1 = d1.AddDays(2)
                        Case DayOfWeek.Sunday
                            d1 = d1.AddDays(1)
                    End Select

                    If d1.DayOfWeek <> DayOfWeek.Monday Then
                        bFriFound = True

                        d2 = d1.AddDays(1 - Weekday(d1, FirstDayOfWeek.Monday))
                    Else
                        d2 = d1
                    End If

                    If Weekday(d2, FirstDayOfWeek.Monday) = 1 Then
                        If bFriFound Then
                            d2 = d2.AddDays(((thisWeek - 1) * 7))

                        ElseIf bFriSta Then
                            d2 = d2.AddDays(((thisWeek - 1) * 7))

                        ElseIf Not bFriStaTh Then
                            Dim datePt1 As Date

                            datePt1 = CDate("0" & Trim(Str(i)) & "/01/" & Mid(cbFinYear.Text, 1, 4))

                            d2 = CDate(Format(datePt1.AddDays(((thisWeek - 1) * 7)), "dd/MM/yyyy"))
                        Else
                            d2 = d2.AddDays(((thisWeek - 1) * 7))
                        End If
                        Exit For
                    End If

                End If
            Next


            startDate = CDate(Format(d2, "dd/MM/yyyy"))

            startDate = CDate(Format(d2, "dd/MM/yyyy"))
            endDate = CDate(Format(d2.AddDays(6), "dd/MM/yyyy"))


            ' With chUsePeriodNum set, lookUpWeekLY recalculates the same week number in the
            ' previous year's calendar instead of shifting the dates back a year. The last-year
            ' range therefore also starts on a Monday.
            If chUsePeriodNum.Checked = False Then
                startDateLY = CDate(Format(d2.AddYears(-1), "dd/MM/yyyy"))
                endDateLY = CDate(Format(d2.AddDays(6).AddYears(-1), "dd/MM/yyyy"))
            Else
                lookUpWeekLY()
            End If


            LabelControl4.Visible = True
            LabelControl4.Text = "Dates: " & Format(startDate, "dd/MM/yyyy") & " to " & Format(endDate, "dd/MM/yyyy") & Environment.NewLine & "LY Dates: " & Format(startDateLY, "dd/MM/yyyy") & " to " & Format(endDateLY, "dd/MM/yyyy")

        End If
        ' Runs in both modes, so the label always shows the ranges left by setDates or by the week
        ' calculation.
        LabelControl4.Visible = True
        LabelControl4.Text = "Dates: " & Format(startDate, "dd/MM/yyyy") & " to " & Format(endDate, "dd/MM/yyyy") & Environment.NewLine & "LY Dates: " & Format(startDateLY, "dd/MM/yyyy") & " to " & Format(endDateLY, "dd/MM/yyyy")
    End Sub
    ''' <summary>
    ''' Repeats popWeekNo's Monday-based week calculation for the year before the picked financial
    ''' year, writing only startDateLY and endDateLY. Example: if that year's 1 January is a
    ''' Thursday, d1 steps back to Monday 29 December, so week 2 runs from 5 to 11 January.
    ''' </summary>
    Public Sub lookUpWeekLY()

        Dim fin As String = ""


        If FixNull(cbFinYear.Text).Length > 4 Then
            fin = CInt(Mid(FixNull(cbFinYear.Text), 1, 4)) - 1 & "/" & Mid(FixNull(cbFinYear.Text), 1, 4)
        Else
            fin = CInt(Val(FixNull(cbFinYear.Text))) - 1
        End If

        Dim i As Integer
        Dim thisWeek As Short = Val(cbWeek.Text)
        Dim d1 As Date
        Dim d2 As Date
        Dim bFriSta As Boolean = False
        Dim bFriStaTh As Boolean = False
        Dim bFriFound As Boolean = False

        For i = 1 To 7
            ' Both assignments take the first four characters of fin, so split and plain years
            ' start from the same 1 January.
            d1 = CDate("01/01/" & Mid(fin, 1, 4))
            If fin.Length = 4 Then
                d1 = CDate("01/01/" & fin)
            End If

            If d1.DayOfWeek = DayOfWeek.Friday Or d1.DayOfWeek = DayOfWeek.Saturday Or d1.DayOfWeek = DayOfWeek.Sunday Then
                bFriSta = True
            End If
            If d1.DayOfWeek = DayOfWeek.Thursday Then
                d1 = d1.AddDays(-3)
                bFriStaTh = True
            End If
            Select Case d1.DayOfWeek
                Case DayOfWeek.Friday
                    d1 = d1.AddDays(3)
                Case DayOfWeek.Saturday
                    d1 = d1.AddDays(2)
                Case DayOfWeek.Sunday
                    d1 = d1.AddDays(1)
            End Select

            If d1.DayOfWeek <> DayOfWeek.Monday Then
                bFriFound = True

                d2 = d1.AddDays(1 - Weekday(d1, FirstDayOfWeek.Monday))
            Else
                d2 = d1
            End If

            If Weekday(d2, FirstDayOfWeek.Monday) = 1 Then
                If bFriFound Then
                    d2 = d2.AddDays(((thisWeek - 1) * 7))

                ElseIf bFriSta Then
                    d2 = d2.AddDays(((thisWeek - 1) * 7))

                ElseIf Not bFriStaTh Then
                    Dim datePt1 As Date

                    datePt1 = CDate("0" & Trim(Str(i)) & "/01/" & Mid(fin, 1, 4))

                    d2 = CDate(Format(datePt1.AddDays(((thisWeek - 1) * 7)), "dd/MM/yyyy"))
                Else
                    d2 = d2.AddDays(((thisWeek - 1) * 7))
                End If
                Exit For
            End If
        Next

        startDateLY = CDate(Format(d2, "dd/MM/yyyy"))
        endDateLY = CDate(Format(d2.AddDays(6), "dd/MM/yyyy"))

    End Sub
    ''' <summary>
    ''' Adds up NETVALUE from AGORDERPRICE for each invoice-value id in fields. Only orders for the
    ''' given outlet count, dated within the From-to-To period range and with a status id above the
    ''' 'Pre Order' status. One scalar query runs per non-empty id and the results are summed. The
    ''' range is looked up again here rather than taken from startDate and endDate, so week mode and
    ''' the last-year dates have no effect on it.
    ''' </summary>
    Public Function getTotal(ByVal fields() As String, ByVal outletID As Integer) As Integer

        Dim nSQL As String = "SUM("
        Dim fld As String
        Dim rsTemp As New ADODB.Recordset
        Dim sd1 As Date
        Dim sd2 As Date
        Dim count As Integer = 1
        Dim total As Integer = 0

        rsTemp.ActiveConnection = myDad.myConnection



        nSQL = "SELECT pPERIODSTART, pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(cbFinYear.Text), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbPerFrom.Text)
        rsTemp.Open(nSQL)
        If Not rsTemp.EOF Then
            rsTemp.MoveFirst()

            If cbPerTo.Text = cbPerFrom.Text Then
                sd1 = rsTemp.Fields("pPERIODSTART").Value
                sd2 = rsTemp.Fields("pPERIODEND").Value
                rsTemp.Close()
            Else
                sd1 = rsTemp.Fields("pPERIODSTART").Value
                rsTemp.Close()
                rsTemp.Open("SELECT pPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(cbFinYear.Text), "'", "''") & "' AND PPERIODNO = " & FixNullInt(cbPerTo.Text))
                If Not rsTemp.EOF Then
                    rsTemp.MoveFirst()
                    sd2 = rsTemp.Fields("pPERIODEND").Value

                End If
                rsTemp.Close()
            End If

            If fields.Length > 0 Then
                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = myDad.myOleConnection
                For Each fld In fields
                    If fld <> "" Then
                        nSQL = "SELECT SUM"
                        ' ISNULL turns null net values into 0 inside the SUM, while the SUM itself
                        ' is null when no order matches, and that result goes through FixNullInt.
                        ' Dates are written month first, and CInt raises an error for an id that
                        ' isn't numeric.
                        nSQL &= "(ISNULL(NETVALUE,0)) as Total FROM AGORDERPRICE WHERE SYSINVOICEVALUES = " & CInt(fld) & " AND ORDERNO IN (SELECT SYSID FROM S3ORDERS WHERE SALESOUTLET = " & outletID & " AND  ORDDATE BETWEEN '" & Format(sd1, "MM/dd/yyyy") & "' AND '" & Format(sd2, "MM/dd/yyyy") & "' AND ORDSTATUS > (SELECT SYSID FROM s3ORDERSTATUS  WHERE SDESCRIPTION = 'Pre Order'))"
                        cmd.CommandText = nSQL
                        total += FixNullInt(cmd.ExecuteScalar())

                    End If
                    count += 1
                Next

            End If
            nSQL &= ")"

            Return total
        End If

    End Function

    ''' <summary>
    ''' Counts agACCOUNTPERIODS rows for the given year label and returns True only when there are
    ''' at least two. A year with a single period row therefore counts as not set up.
    ''' </summary>
    Public Function checkDates(ByVal year As String) As Boolean

        Dim cmd As New OleDb.OleDbCommand
        Dim count As Integer = 0


        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT count(pYear) FROM agACCOUNTPERIODS WHERE PYEAR = '" & Replace(FixNull(year), "'", "''") & "'"
        count = cmd.ExecuteScalar

        If count > 1 Then
            Return True
        Else

            Return False
        End If


    End Function

    ''' <summary>
    ''' Runs the report. It warns when the previous year has no periods and disposes the division
    ''' controls left from the last run. Then, if setDates found its dates, it creates a control for
    ''' each division in agREPORTDIVISIONGROUPINGS that has a non-empty GROUPFILTER and also appears
    ''' in AGINTAKEANALYSIS2. Each control's four totals are added to the grand totals, which
    ''' finally fill the boxes for this year, last year and the percentage change.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ProgressBarControl1.Visible = True
        LabelControl8.Visible = True


        Dim fin As String = ""

        If FixNull(cbFinYear.Text).Length > 4 Then
            fin = CInt(Mid(FixNull(cbFinYear.Text), 1, 4)) - 1 & "/" & Mid(FixNull(cbFinYear.Text), 1, 4)
        Else
            fin = CInt(Val(FixNull(cbFinYear.Text))) - 1
        End If


        Dim rsTemp As ADODB.Recordset
        Dim total As Decimal
        Dim total2 As Decimal


        '================================================

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The maximum is fixed at 3, and the bar steps once for each division shown.
        ProgressBarControl1.Properties.Maximum = 3
        ProgressBarControl1.Properties.Minimum = 0
        ProgressBarControl1.Position = ProgressBarControl1.Properties.Minimum
        ProgressBarControl1.Properties.Step = 1

        '================================================

        grandTotFin = 0
        grandTotStat = 0
        grandTotFinLY = 0
        grandTotStatLY = 0

        LabelControl4.Visible = True

        ' The warning doesn't stop the run; the same check later sets hasLY on each control.
        If checkDates(fin) = False Then
            cMsgBoxOK("OK", "There are no periods setup for the previous financial year so last year totals and difference column will not be shown.", "No periods", False, True)
        End If

        ' The controls are copied out first because Clear empties the collection. Only ucAnalCont
        ' instances are disposed; other controls are just removed.
        Dim oldConts(XtraScrollableControl1.Controls.Count - 1) As Control
        XtraScrollableControl1.Controls.CopyTo(oldConts, 0)
        XtraScrollableControl1.Controls.Clear()
        For Each oldCont As Control In oldConts
            If TypeOf oldCont Is ucAnalCont Then oldCont.Dispose()
        Next


        If bDatesCreated = True Then


            LabelControl4.Text = "Dates: " & Format(startDate, "dd/MM/yyyy") & " to " & Format(endDate, "dd/MM/yyyy") & Environment.NewLine & "LY Dates: " & Format(startDateLY, "dd/MM/yyyy") & " to " & Format(endDateLY, "dd/MM/yyyy")


            rsTemp = New ADODB.Recordset
            rsTemp.ActiveConnection = myDad.myConnection
            rsTemp.Open("SELECT * FROM agREPORTDIVISIONGROUPINGS INNER JOIN s3STAFFDIVISIONS ON agREPORTDIVISIONGROUPINGS.IDIVISIONID = s3STAFFDIVISIONS.SYSID WHERE GROUPFILTER IS NOT NULL AND GROUPFILTER <> '' ORDER BY DIVORDER DESC")
            If Not rsTemp.EOF Then
                rsTemp.MoveFirst()
                Do While Not rsTemp.EOF


                    'If the division has no outlet assigned then don't display
                    Dim cmd As New OleDb.OleDbCommand
                    cmd.Connection = myDad.myOleConnection
                    ' IDIVISIONID can list several divisions, so the id is matched as one item of
                    ' that list.
                    cmd.CommandText = "SELECT COUNT(IDIVISIONID) FROM AGINTAKEANALYSIS2 WHERE ',' + IDIVISIONID + ',' LIKE '%," & Replace(rsTemp.Fields("IDIVISIONID").Value & "", "'", "''") & ",%'"
                    ' Example: for a stored list '3,12', the wrapped text ',3,12,' matches
                    ' '%,12,%' but not '%,1,%', so id 1 isn't found inside 12.
                    If FixNullInt(cmd.ExecuteScalar) > 0 Then

                        Dim myAnalCont As New ucAnalCont


                        myAnalCont.myDad = myDad
                        myAnalCont.myAnalForm = Me
                        myAnalCont.hasLY = checkDates(fin)

                        ' cbFinYear's text is passed to each control below, so with chUseThisYear
                        ' set, every division reports under the current financial year's label.
                        If chUseThisYear.CheckState = CheckState.Checked Then
                            cbFinYear.Text = getCurrYear()
                        End If

                        ' In week mode the week number is passed as both the from and the to
                        ' period.
                        If chWeekNo.CheckState = CheckState.Checked Then

                            myAnalCont.displayAnalysis(reportType, rsTemp.Fields("sysID").Value, startDate, endDate, FixNullInt(cbWeek.Text), FixNullInt(cbWeek.Text), FixNull(cbFinYear.Text), startDateLY, endDateLY)
                        Else

                            myAnalCont.displayAnalysis(reportType, rsTemp.Fields("sysID").Value, startDate, endDate, FixNullInt(cbPerFrom.Text), FixNullInt(cbPerTo.Text), FixNull(cbFinYear.Text), startDateLY, endDateLY)

                        End If

                        grandTotFin += myAnalCont.totalFin
                        grandTotFinLY += myAnalCont.totalFinLY


                        grandTotStat += myAnalCont.totalStat
                        grandTotStatLY += myAnalCont.totalStatLY


                        Dim DisRect As Rectangle
                        Dim RectHeight As Integer

                        DisRect = myAnalCont.DisplayRectangle
                        RectHeight = DisRect.Height
                        ' Sizes each control for its rows plus five, splitting the display height
                        ' into 15 units and allowing one unit per row. Example: a 300-pixel
                        ' display with 10 rows gives 20 × 15 = 300, and with 8 rows gives 20 × 13
                        ' = 260.
                        myAnalCont.Height = (RectHeight / 15) * (myAnalCont.GridView1.RowCount + 5)

                        myAnalCont.GridControl1.Dock = DockStyle.Fill
                        XtraScrollableControl1.Controls.Add(myAnalCont)

                        ' With Dock set to Top, each newly added control sits above those added
                        ' before it, so the descending DIVORDER query leaves the lowest DIVORDER
                        ' at the top.
                        myAnalCont.Dock = DockStyle.Top

                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()


                    End If
                    rsTemp.MoveNext()
                Loop
            End If
            rsTemp.Close()

            XtraScrollableControl1.BringToFront()
            System.Windows.Forms.Cursor.Current = Cursors.Arrow

            ' The boxes are made writable while their text is set, then locked again after the If
            ' on both the success and the date-error paths.
            txtGrandTotFin.Properties.ReadOnly = False
            txtGrandTotFinDiff.Properties.ReadOnly = False
            txtGrandTotLYFin.Properties.ReadOnly = False
            txtGrandTotLYStat.Properties.ReadOnly = False
            txtGrandTotStat.Properties.ReadOnly = False
            txtGrandTotStatDiff.Properties.ReadOnly = False

            txtGrandTotFin.Text = Format(grandTotFin, "#,###,##0")
            txtGrandTotLYFin.Text = Format(grandTotFinLY, "#,###,##0")


            txtGrandTotStat.Text = Format(grandTotStat, "#,###,##0")
            txtGrandTotLYStat.Text = Format(grandTotStatLY, "#,###,##0")

            ' Now Grand Total
            If grandTotFinLY > 0 Then
                ' Percentage change against last year, computed only when last year is above 0 to
                ' avoid dividing by zero. Example: 1,200 this year against 1,000 gives 20.0; with
                ' no last-year value the box shows 0.0.
                total = CDec(((grandTotFin - grandTotFinLY) / grandTotFinLY) * 100)
            Else
                total = 0
            End If

            If grandTotStatLY > 0 Then
                total2 = CDec(((grandTotStat - grandTotStatLY) / grandTotStatLY) * 100)
            Else
                total2 = 0
            End If
            txtGrandTotFinDiff.Text = FormatNumber(total, 1)
            txtGrandTotStatDiff.Text = FormatNumber(total2, 1)

            ProgressBarControl1.Visible = False
            LabelControl8.Visible = False


        Else

            System.Windows.Forms.Cursor.Current = Cursors.Arrow
            cMsgBoxOK("OK", "There has been an error with the dates, please check that you have financial periods setup correctly and that the start and end dates are correct.", "Date Error", True, True)
        End If

        txtGrandTotFin.Properties.ReadOnly = True
        txtGrandTotFinDiff.Properties.ReadOnly = True
        txtGrandTotLYFin.Properties.ReadOnly = True
        txtGrandTotLYStat.Properties.ReadOnly = True
        txtGrandTotStat.Properties.ReadOnly = True
        txtGrandTotStatDiff.Properties.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Any of the three mode check boxes recalculates the dates and the week list.
    ''' </summary>
    Private Sub CheckEdit1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chUsePeriodNum.CheckStateChanged, chUseThisYear.CheckStateChanged, chWeekNo.CheckStateChanged
        setDates()
    End Sub

    Private Sub cbFinYear_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFinYear.EditValueChanged
        setDates()
    End Sub

    Private Sub cbPerTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPerTo.SelectedIndexChanged
        ' Both pickers must hold numeric text here, since CInt is applied to each. An end below
        ' the start clears bDatesCreated and copies the start into the end before the dates are
        ' recalculated.
        If CInt(cbPerTo.Text) < CInt(cbPerFrom.Text) Then
            cMsgBoxOK("OK", "The end period must be greater than or equal to the start period, the end period will be reset to the same as the start period.", "End Period Error", True, True)
            bDatesCreated = False
            cbPerTo.Text = cbPerFrom.Text

        End If
        setDates()
    End Sub

    Private Sub cbPerFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPerFrom.SelectedIndexChanged
        ' Mirrors the end-period check, but resets the start to the end instead.
        If CInt(cbPerTo.Text) < CInt(cbPerFrom.Text) Then

            cMsgBoxOK("OK", "The start period must be less than or equal to the end period, the start period will be reset to the same as the end period.", "Start Period Error", True, True)
            bDatesCreated = False
            cbPerFrom.Text = cbPerTo.Text
        End If
        setDates()
    End Sub

    ''' <summary>
    ''' Picking a week reruns setDates, which in week mode looks the week up as a period and then
    ''' recalculates it through popWeekNo.
    ''' </summary>
    Private Sub cbWeek_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWeek.SelectedIndexChanged
        setDates()
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ' Index 1 selects Output and every other index selects Intake; the value is used only on
        ' the next run.
        If RadioGroup1.SelectedIndex = 0 Then
            reportType = "Intake"
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            reportType = "Output"
        Else
            reportType = "Intake"

        End If


    End Sub

    ''' <summary>
    ''' Disposes the previous capture and print document, captures the tab page again, and prints it
    ''' landscape through a new PrintDocument. Because it is assigned to the WithEvents field, the
    ''' new document raises the PrintPage handler above.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If m_PrintBitmap IsNot Nothing Then m_PrintBitmap.Dispose()
        If m_PrintDocument IsNot Nothing Then m_PrintDocument.Dispose()
        m_PrintBitmap = GetFormImage()

        Dim printDialog1 As New PrintDialog
        Dim frm As New frmImageView
        frm.lTopBar.Text = "Intake Analysis"
        frm.PictureBox2.Image = Me.m_PrintBitmap
        frm.PictureBox2.SizeMode = PictureBoxSizeMode.Zoom
        frm.WindowState = FormWindowState.Normal
        m_PrintBitmap = frm.PictureBox2.Image
        Me.m_PrintDocument = New System.Drawing.Printing.PrintDocument()
        m_PrintDocument.DefaultPageSettings.Landscape = True
        m_PrintDocument.Print()


    End Sub

    ''' <summary>
    ''' Hover handler for every control. It uses the control's Text as the help topic, falling back
    ''' to 'Help' when the property can't be read or is empty, and passes the form and control names
    ''' to s3GBCode.ShowHelp. Both Text and Name are read late-bound from the sender.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelpTag As String

        Try
            sHelpTag = sender.text
        Catch

            sHelpTag = "Help"
        End Try

        If sHelpTag = "" Then sHelpTag = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sHelpTag, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, attaching DoHelp to MouseHover on every control at every
    ''' level; running it twice would attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim ctl As Control
        For Each ctl In ParentCont.Controls

            If ctl.Controls.Count > 0 Then
                ItterateControls(ctl)
            End If

            Try
                AddHandler ctl.MouseHover, AddressOf Me.DoHelp

            Catch ex As Exception

            End Try
        Next
    End Sub

End Class
