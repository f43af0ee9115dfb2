' Loads accounting years and periods from the s3ACCOUNTPERIODS table into the form's selectors,
' finds the period containing today, and compares this year's figures with last year's in three
' list views with subtotals. CalcPeriodNo sets the shared myCurrentPeriod, myPeriodYear and
' period-date fields. getYears and getPeriods read those fields to preselect their combos, so
' CalcPeriodNo has to run first for the defaults to be current. GetDates turns a year and a period
' range into this-year and last-year start and end date strings. UpdateView writes cells at fixed
' column positions, and UpdateSubTotals reads them back, so lvRet, lvComm and lvMan must be filled
' before the totals are recalculated.
Imports VB = Microsoft.VisualBasic
Imports System.data.OleDb
Imports BELLEROPHON.s3GBCode
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Demos
Partial Public Class myAnalysisMenu
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

    End Sub
    ''' <summary>
    ''' Fills cbYear with each distinct year in ascending order, then selects myPeriodYear. Any
    ''' failure during the query is swallowed, so the combo keeps only the years added before the
    ''' error.
    ''' </summary>
    Private Sub getYears()
        Dim myRs As ADODB.Recordset
        Dim mySQL As String

        mySQL = "SELECT DISTINCT pYEAR from s3ACCOUNTPERIODS order by pYEAR"
        myRs = New ADODB.Recordset
        myRs.ActiveConnection = myDad.myConnection
        Try
            cbYear.Items.Clear()
            myRs.Open(mySQL)
            myRs.MoveFirst()
            While Not myRs.EOF
                cbYear.Items.Add(myRs.Fields("pYear").Value.ToString)
                myRs.MoveNext()
            End While
            ' Set after the list is filled so the current year can match an item. If CalcPeriodNo
            ' has not run, this uses whatever myPeriodYear already holds.
            cbYear.Text = myPeriodYear

        Catch ex As Exception

        Finally
            ' Open may have failed, so the recordset is closed only if it actually reached the
            ' open state.
            If myRs.State = ADODB.ObjectStateEnum.adStateOpen Then myRs.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Gives both range combos the same ascending list of period numbers, taken across all years.
    ''' </summary>
    Private Sub getPeriods()
        Dim myRs As ADODB.Recordset
        Dim mySQL As String
        mySQL = "SELECT DISTINCT pPERIODNO from s3ACCOUNTPERIODS order by pPERIODNO"
        myRs = New ADODB.Recordset
        myRs.ActiveConnection = myDad.myConnection
        cbPeriodFrom.Items.Clear()
        cbPeriodTo.Items.Clear()
        Try


            myRs.Open(mySQL)
            myRs.MoveFirst()
            While Not myRs.EOF
                cbPeriodFrom.Items.Add(myRs.Fields("pPERIODNO").Value.ToString)
                cbPeriodTo.Items.Add(myRs.Fields("pPERIODNO").Value.ToString)
                myRs.MoveNext()
            End While
            ' Both ends start at the current period, so the default range covers exactly one
            ' period.
            cbPeriodFrom.Text = myCurrentPeriod
            cbPeriodTo.Text = myCurrentPeriod
        Catch ex As Exception

        Finally
            If myRs.State = ADODB.ObjectStateEnum.adStateOpen Then myRs.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Finds the period whose start and end dates enclose today and stores its number, dates and
    ''' year in the shared fields. A second pass then finds the start of period 1 in that year. If
    ''' no row matches, the shared fields keep their previous values. If several rows match, the
    ''' last one read wins.
    ''' </summary>
    Private Sub CalcPeriodNo()
        Dim Counter As Integer
        Dim myDate As Date
        Dim myRs As New ADODB.Recordset
        ' Dropping the time of day lets a period ending today still match its end date.
        myDate = Now.Date
        Dim mySQL = "SELECT * FROM s3ACCOUNTPERIODS"
        ' Cursor type 1 is a keyset cursor, so RecordCount returns the real row count that the
        ' counted loops depend on.
        myRs.Open(mySQL, myDad.myConnection, 1, -1)
        If myRs.RecordCount > 0 Then
            For Counter = 1 To myRs.RecordCount
                If IsDbNull(myRs.Fields("pPERIODSTART").Value) Then
                Else
                    If myDate >= myRs.Fields("pPERIODSTART").Value And myDate <= myRs.Fields("pPERIODEND").Value Then
                        myCurrentPeriod = myRs.Fields("pPERIODNO").Value
                        myPeriodStartDate = myRs.Fields("pPERIODSTART").Value
                        myPeriodEndDate = myRs.Fields("pPERIODEND").Value
                        myPeriodYear = myRs.Fields("pYEAR").Value
                    End If
                End If

                myRs.MoveNext()
            Next
            ' Rewinds for the second pass, which needs myPeriodYear as settled by the whole first
            ' pass.
            myRs.MoveFirst()
            For Counter = 1 To myRs.RecordCount
                If IsDbNull(myRs.Fields("pPERIODSTART").Value) Then
                Else
                    If myRs.Fields("pYEAR").Value = myPeriodYear And myRs.Fields("pPERIODNO").Value = 1 Then
                        myPeriodOneStartDate = myRs.Fields("pPERIODSTART").Value
                    End If
                End If

                myRs.MoveNext()
            Next
        End If
        myRs.Close()

    End Sub
    ''' <summary>
    ''' Holds date strings, not Date values, for the from and to periods of the chosen year and of
    ''' the previous year.
    ''' </summary>
    Private Structure mDates
        Dim mStart As String
        Dim mEnd As String
        Dim mStartLy As String
        Dim mEndLy As String
    End Structure
    ''' <summary>
    ''' Runs four single-row lookups: the from-period start and to-period end in the chosen year,
    ''' then the same two in the previous year. Each lookup fills one field in order. If a lookup
    ''' fails, the empty Catch returns the fields set so far, and the rest stay Nothing.
    ''' </summary>
    Private Function GetDates(ByVal myYear As String, ByVal myPeriodFrom As String, ByVal myPeriodTo As String) As mDates
        Dim dResult As mDates
        Dim mySql As String
        Dim myRs As ADODB.Recordset
        Dim myLyear As String

        ' Single quotes in the year are doubled so they stay inside the SQL literal. Val turns a
        ' non-numeric period into 0.
        mySql = "Select * from s3ACCOUNTPERIODS where pYear='" & Replace(myYear, "'", "''") & "' and pPeriodNo=" & Val(myPeriodFrom)
        'The Financial Year ending XXXX/YYYY is Last year XXXX-1/YYYY-1
        myLyear = Trim(Str(Val(Mid(myYear, 1, 4)) - 1)) & "/" & Trim(Str(Val(Mid(myYear, 6, 4)) - 1))

        ' The year text is expected as four digits, one separator and four digits. For example,
        ' "2009/2010" gives Mid values 2009 and 2010, so the previous year is "2008/2009".
        Dim mySql1 = "Select * from s3ACCOUNTPERIODS where pYear='" & myLyear & "' and pPeriodNo=" & Val(myPeriodFrom)
        'Last Year Dates
        myRs = New ADODB.Recordset
        myRs.ActiveConnection = myDad.myConnection
        Try
            myRs.Open(mySql)
            myRs.MoveFirst()
            ' Keeps the first 10 characters of the date's culture-dependent string form. For a
            ' day/month/year format, "01/04/2009 00:00:00" becomes "01/04/2009".
            dResult.mStart = Mid(myRs.Fields("pPeriodStart").Value.ToString, 1, 10)
            myRs.Close()
            mySql = "Select * from s3ACCOUNTPERIODS where pYear='" & Replace(myYear, "'", "''") & "' and pPeriodNo=" & Val(myPeriodTo)
            myRs.Open(mySql)
            myRs.MoveFirst()
            dResult.mEnd = Mid(myRs.Fields("pPeriodend").Value.ToString, 1, 10)
            myRs.Close()
            myRs.Open(mySql1)
            myRs.MoveFirst()
            dResult.mStartLy = Mid(myRs.Fields("pPeriodStart").Value.ToString, 1, 10)
            myRs.Close()
            mySql1 = "Select * from s3ACCOUNTPERIODS where pYear='" & myLyear & "' and pPeriodNo=" & Val(myPeriodTo)
            myRs.Open(mySql1)
            myRs.MoveFirst()
            dResult.mEndLy = Mid(myRs.Fields("pPeriodEnd").Value.ToString, 1, 10)
            myRs.Close()
        Catch ex As Exception

        End Try
        Return dResult
    End Function
    ''' <summary>
    ''' Sums columns 5 (this-year total), 6 (last-year total), 8 (this-year units) and 9 (last-year
    ''' units) of each list view. These are the positions where UpdateView writes them. Cells
    ''' reading "NaN" are skipped instead of being passed to CDbl.
    ''' </summary>
    Private Sub UpdateSubTotals()
        Dim curLyTot As Double = 0
        Dim curTY As Double = 0
        Dim curLyUnits As Double = 0
        Dim curTyUnits As Double = 0
        Dim Counter As Integer
        Dim myPer As Double
        Dim myPerU As Double

        For Counter = 0 To lvRet.Items.Count - 1
            If lvRet.Items(Counter).SubItems(6).Text <> "NaN" Then curLyTot += CDbl(lvRet.Items(Counter).SubItems(6).Text)
            If lvRet.Items(Counter).SubItems(5).Text <> "NaN" Then curTY += CDbl(lvRet.Items(Counter).SubItems(5).Text)
            If lvRet.Items(Counter).SubItems(8).Text <> "NaN" Then curTyUnits += CDbl(lvRet.Items(Counter).SubItems(8).Text)
            If lvRet.Items(Counter).SubItems(9).Text <> "NaN" Then curLyUnits += CDbl(lvRet.Items(Counter).SubItems(9).Text)
        Next Counter
        tbRSubTot.Text = Format(curTY, "#,###,##0")
        tbRSubTotly.Text = Format(curLyTot, "#,###,##0")


        ' Percentage change from last year. For example, 1,100 against 1,000 gives 10.0%. Double
        ' division does not throw: a zero last-year figure gives Infinity, or NaN when both are
        ' zero, and those values are formatted as text.
        myPer = ((curTY - curLyTot) / curLyTot) * 100
        myPerU = ((curTyUnits - curLyUnits) / curLyUnits) * 100
        tbRDiff.Text = Format(myPer, "0.0") & "%"
        tbRSubTotU.Text = Format(curTyUnits, "0")
        tbRSubTotUly.Text = Format(curLyUnits, "0")
        tbRUnitsDiff.Text = Format(myPerU, "0.0") & "%"
        curLyTot = 0
        curTY = 0
        curLyUnits = 0
        curTyUnits = 0
        For Counter = 0 To lvComm.Items.Count - 1
            If lvComm.Items(Counter).SubItems(6).Text <> "NaN" Then curLyTot += CDbl(lvComm.Items(Counter).SubItems(6).Text)
            If lvComm.Items(Counter).SubItems(5).Text <> "NaN" Then curTY += CDbl(lvComm.Items(Counter).SubItems(5).Text)
            If lvComm.Items(Counter).SubItems(8).Text <> "NaN" Then curTyUnits += CDbl(lvComm.Items(Counter).SubItems(8).Text)
            If lvComm.Items(Counter).SubItems(9).Text <> "NaN" Then curLyUnits += CDbl(lvComm.Items(Counter).SubItems(9).Text)
        Next Counter
        tbCSubTot.Text = Format(curTY, "#,###,##0")
        tbCSubTotLy.Text = Format(curLyTot, "#,###,##0")


        myPer = ((curTY - curLyTot) / curLyTot) * 100
        myPerU = ((curTyUnits - curLyUnits) / curLyUnits) * 100
        tbCDiff.Text = Format(myPer, "0.0") & "%"
        tbCSubTotU.Text = Format(curTyUnits, "0")
        tbCSubTotUly.Text = Format(curLyUnits, "0")
        tbCUnitDiff.Text = Format(myPerU, "0.0") & "%"
        curLyTot = 0
        curTY = 0
        curLyUnits = 0
        curTyUnits = 0
        For Counter = 0 To lvMan.Items.Count - 1
            If lvMan.Items(Counter).SubItems(6).Text <> "NaN" Then curLyTot += CDbl(lvMan.Items(Counter).SubItems(6).Text)
            If lvMan.Items(Counter).SubItems(5).Text <> "NaN" Then curTY += CDbl(lvMan.Items(Counter).SubItems(5).Text)
            If lvMan.Items(Counter).SubItems(8).Text <> "NaN" Then curTyUnits += CDbl(lvMan.Items(Counter).SubItems(8).Text)
            If lvMan.Items(Counter).SubItems(9).Text <> "NaN" Then curLyUnits += CDbl(lvMan.Items(Counter).SubItems(9).Text)
        Next Counter
        tbMSubTot.Text = Format(curTY, "#,###,##0")
        tbMSubTotly.Text = Format(curLyTot, "#,###,##0")


        myPer = ((curTY - curLyTot) / curLyTot) * 100
        myPerU = ((curTyUnits - curLyUnits) / curLyUnits) * 100
        tbmTotDiff.Text = Format(myPer, "0.0") & "%"
        tbMSubTotU.Text = Format(curTyUnits, "0")
        tbMSubTotUly.Text = Format(curLyUnits, "0")
        tbMUnitsDiff.Text = Format(myPerU, "0.0") & "%"

        'now the grand total
        curLyTot = CDbl(tbMSubTotly.Text) + CDbl(tbCSubTotLy.Text) + CDbl(tbRSubTotly.Text)
        ' The grand totals are re-parsed from the formatted subtotal text boxes, so each subtotal
        ' is already rounded to a whole number. For example, three subtotals of 10.4 display as
        ' "10" each and sum to 30, not 31.
        curTY = CDbl(tbMSubTot.Text) + CDbl(tbCSubTot.Text) + CDbl(tbRSubTot.Text)

        curTyUnits = CDbl(tbMSubTotU.Text) + CDbl(tbCSubTotU.Text) + CDbl(tbRSubTotU.Text)
        curLyUnits = CDbl(tbMSubTotUly.Text) + CDbl(tbCSubTotUly.Text) + CDbl(tbRSubTotUly.Text)
        tbGT.Text = Format(curTY, "#,###,##0")
        tbGTLY.Text = Format(curLyTot, "#,###,##0")
        tbGTu.Text = Format(curTyUnits, "0")
        tbGTLYU.Text = Format(curLyUnits, "0")
        ' Same percentage rule as the subtotals, applied to the summed figures.
        myPer = ((curTY - curLyTot) / curLyTot) * 100
        myPerU = ((curTyUnits - curLyUnits) / curLyUnits) * 100

        tbDiff.Text = Format(myPer, "0.0") & "%"
        tbDiffU.Text = Format(myPerU, "0.0") & "%"
    End Sub
    ''' <summary>
    ''' Rebuilds myListView with one row per record returned by mySQL. The query must return NAME,
    ''' FURN, APPL, OTHER, SOLIDSURF, TOTLY, UNITS and UNITSLY. Column order is name, furniture,
    ''' solid surface, other, appliances, total, last-year total, percent change, units, last-year
    ''' units and unit percent change. myError only names the view in the error message.
    ''' </summary>
    Private Sub UpdateView(ByRef myListView As ListView, ByVal mySQL As String, ByVal myError As String)
        'This should update the specific view
        Dim myApplTot As Double
        Dim MyTyTot As Double
        Dim myOtherTot As Double
        Dim myTySolid As Double
        Dim myTot As Double
        Dim myLyTot As Double
        Dim lTYUnits, lLYUnits As Double
        Dim myItem As ListViewItem
        Dim myPer As Double
        Dim myPerU As Double
        Dim myRs As New ADODB.Recordset
        Try

            myRs.ActiveConnection = myDad.myConnection
            myListView.Items.Clear()
            myRs.Open(mySQL)
            myRs.MoveFirst()
            While Not myRs.EOF
                MyTyTot = FixNullDbl(myRs.Fields("FURN").Value)
                myApplTot = FixNullDbl(myRs.Fields("APPL").Value)
                myOtherTot = FixNullDbl(myRs.Fields("OTHER").Value)
                myTySolid = FixNullDbl(myRs.Fields("SOLIDSURF").Value)
                ' The total adds FURN, APPL and SOLIDSURF only. OTHER is shown in its own column
                ' but is not included in column 5, so it never reaches the subtotals.
                myTot = MyTyTot + myApplTot + myTySolid
                myLyTot = FixNullDbl(myRs.Fields("TOTLY").Value)
                lTYUnits = FixNullDbl(myRs.Fields("UNITS").Value)
                lLYUnits = FixNullDbl(myRs.Fields("UNITSLY").Value)
                myItem = New ListViewItem(myRs.Fields("NAME").Value.ToString)

                ' Without this, the item's style would override the per-cell colours passed below.
                myItem.UseItemStyleForSubItems = False

                myItem.SubItems.Add(Format(MyTyTot, "#,###,##0"))

                myItem.SubItems.Add(Format(myTySolid, "#,###,##0"))
                myItem.SubItems.Add(Format(myOtherTot, "#,###,##0"), Drawing.Color.DarkRed, Drawing.Color.Cornsilk, Me.Font)

                myItem.SubItems.Add(Format(myApplTot, "#,###,##0"))
                myItem.SubItems.Add(Format(myTot, "#,###,##0"), Drawing.Color.DarkRed, Drawing.Color.White, Me.Font)
                myItem.SubItems.Add(Format(myLyTot, "#,###,##0"), Drawing.Color.DarkBlue, Drawing.Color.White, Me.Font)

                ' A zero last-year value yields Infinity, or NaN for 0/0, and that is shown as
                ' text in the percent columns.
                myPer = ((myTot - myLyTot) / myLyTot) * 100
                myPerU = ((lTYUnits - lLYUnits) / lLYUnits) * 100

                myItem.SubItems.Add(Format(myPer, "0.0"))

                myItem.SubItems.Add(Format(lTYUnits, "0"), Drawing.Color.Navy, Drawing.Color.White, Me.Font)
                myItem.SubItems.Add(Format(lLYUnits, "0"), Drawing.Color.Red, Drawing.Color.White, Me.Font)

                myItem.SubItems.Add(Format(myPerU, "0.0"))
                myListView.Items.Add(myItem)
                myRs.MoveNext()
            End While

        Catch ex As Exception
            ' Raised for any failure, including a query error. Rows added before the failure stay
            ' in the list.
            cMsgBoxOK("OK", "Error Contact support quote 0X923195233256F", "Error Populating " & myError, True, True)
        Finally
            If myRs.State = ADODB.ObjectStateEnum.adStateOpen Then myRs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns "-" for negative values and an empty string for zero or positive values. Math.Sign
    ''' throws ArithmeticException when given NaN.
    ''' </summary>
    Private Function signMe(ByVal myVal As Double) As String
        If Math.Sign(myVal) = -1 Then
            signMe = "-"
        Else
            signMe = ""
        End If

    End Function

End Class
