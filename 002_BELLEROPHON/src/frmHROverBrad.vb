' Draws one of five HR charts on chartOver, picked with radioGroupChart: Bradford scores, a ratio
' of hours worked to hours scheduled, an hourly count of staff signed in, ill or absent days per
' person, and monthly counts of staff joining and leaving. The three per-person charts also bind
' gridOver to a list of StaffClass items. Each of them builds a current list and a month-ago list
' in arrHist, sorts both with ClassComparer and gives each person a Movement image from the change
' in their position. The two time-series charts read the date and time pickers, whose change
' handlers redraw only while blnTimeEnabled is True. Load turns myDivision and myDepartment into
' the myWhere filter and draws the Bradford chart, so myDad, which supplies both database
' connections, must be set before then; query text, the OleDb command and the loop counters are
' form-level fields that each helper call overwrites.
Imports System.Data.OleDb


Public Class frmHROverBrad
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Owning form: its myConnection serves the ADODB recordsets and its myOleConnection the OleDb
    ''' scalar queries, so it must be set before the form loads.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Set by the caller before Load, which turns them into the myWhere filter; SetTitle names them
    ''' in the chart title. Nothing means no filter at that level.
    ''' </summary>
    Public myDivision As String
    Public myDepartment As String
    ''' <summary>
    ''' Shared by GetDataField, GetDate and the chart builders; each call overwrites the text, so a
    ''' caller must run its own command before calling one of those helpers.
    ''' </summary>
    Private mySQLString As String
    ''' <summary>
    ''' Filter fragment built on Load and appended after an existing WHERE clause by every staff
    ''' query, so it is either empty or begins with AND.
    ''' </summary>
    Private myWhere As String
    Private myExec As New OleDbCommand
    Private myOverTable As New DataTable("Overview")
    ''' <summary>
    ''' Values per person from records before one month ago, rebuilt by whichever per-person chart
    ''' is drawn and compared by position with that chart's current list.
    ''' </summary>
    Private arrHist As New ArrayList

    ''' <summary>
    ''' Absence spells and work-day positions for the staff member GetBradfordHistory is working on;
    ''' both are cleared at the start of each call.
    ''' </summary>
    Private arrBradford As New ArrayList
    Private arrWorkDays As New ArrayList
    ''' <summary>
    ''' Loop counters shared by the chart builders; the nested ranking loops use iAloop for the
    ''' current list and iBloop for the month-ago list.
    ''' </summary>
    Private iAloop As Int32
    Private iBloop As Int32
    Private iCloop As Int32

    ''' <summary>
    ''' arrRatio is the list GetRatio returns; arrRatioChart holds each person's current ratio for
    ''' the chart and grid.
    ''' </summary>
    Private arrRatio As New ArrayList
    Private arrRatioChart As New ArrayList

    ''' <summary>
    ''' Staff IDs counted as signed in at the hour PopChartPop is plotting.
    ''' </summary>
    Private arrStaffPop As New ArrayList
    ''' <summary>
    ''' Mirrors whether the date and time pickers are enabled; the picker change handlers redraw
    ''' only while it is True.
    ''' </summary>
    Private blnTimeEnabled As Boolean

    ''' <summary>
    ''' arrStaffAbsent holds current absence day totals; arrGetDays is the list GetStaffDays
    ''' returns.
    ''' </summary>
    Private arrStaffAbsent As New ArrayList
    Private arrGetDays As New ArrayList
    Private myExecString As String

    ''' <summary>
    ''' arrTemp is assigned the list returned by GetStaffDays or GetRatio, so it becomes that same
    ''' list object; arrBrad holds current Bradford scores.
    ''' </summary>
    Private arrTemp As New ArrayList
    Private arrBrad As New ArrayList

    ''' <summary>
    ''' One row of the per-person grids and one bar of their charts. The grid makes its columns from
    ''' these four properties, which is why the chart builders look columns up as Name, StaffID,
    ''' myValue and Movement. As a class it is held by reference in the ArrayLists, so setting
    ''' Movement on an item read back from a list changes the item the grid shows.
    ''' </summary>
    Private Class StaffClass
        Private _Name As String
        Private _StaffID As String
        Private _myValue As Double
        Private _Movement As Image

        Public Sub New(ByVal Name As String, ByVal StaffID As String, ByVal myValue As Double, _
        ByVal Movement As Image)
            _Name = Name
            _StaffID = StaffID
            _myValue = myValue
            _Movement = Movement
        End Sub
        Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property

        Public Property StaffID() As String
            Get
                Return _StaffID
            End Get
            Set(ByVal value As String)
                _StaffID = value
            End Set
        End Property

        Public Property myValue() As Double
            Get
                Return _myValue
            End Get
            Set(ByVal value As Double)
                _myValue = value
            End Set
        End Property
        Public Property Movement() As Image
            Get
                Return _Movement
            End Get
            Set(ByVal value As Image)
                _Movement = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Value-type record with the same fields as StaffClass, put in ascending myValue order by
    ''' StructureComparer.
    ''' </summary>
    Private Structure StaffInfo
        Dim Name, StaffID As String
        Dim myValue As Double
        Dim Movement As Image
    End Structure

    ''' <summary>
    ''' Orders StaffInfo values by myValue, smallest first; an argument of any other type makes the
    ''' CType conversion throw an InvalidCastException.
    ''' </summary>
    Public Class StructureComparer
        Implements IComparer
        Public Overloads Function Compare(ByVal x As Object, ByVal y As Object) _
        As Integer _
        Implements System.Collections.IComparer.Compare
            Dim Employee1, Employee2 As StaffInfo
            Employee1 = CType(x, StaffInfo)
            Employee2 = CType(y, StaffInfo)
            Return Employee1.myValue.CompareTo(Employee2.myValue)
        End Function
    End Class

    ''' <summary>
    ''' Orders StaffClass items by myValue, largest first, because x and y are swapped before
    ''' comparing. For values 3 and 7, Compare(3, 7) computes 7.CompareTo(3) = 1, so 3 is placed
    ''' after 7. Every per-person chart sorts with it, which puts position 0 at the highest value.
    ''' </summary>
    Public Class ClassComparer
        Implements IComparer
        Public Overloads Function Compare(ByVal x As Object, ByVal y As Object) _
        As Integer _
        Implements System.Collections.IComparer.Compare
            Dim Employee1, Employee2 As StaffClass
            Employee1 = CType(y, StaffClass)
            Employee2 = CType(x, StaffClass)
            Return Employee1.myValue.CompareTo(Employee2.myValue)
        End Function
    End Class

    ''' <summary>
    ''' One absence spell. Total is the number of records in it, and myDate is the start of its
    ''' latest record.
    ''' </summary>
    Private Structure Bradford
        Dim Total As Int32
        Dim myDate As Date
    End Structure

    ''' <summary>
    ''' Builds the myWhere filter, sets a default span and draws the Bradford chart, the chart radio
    ''' index 0 also draws. Division names have their single quotes doubled so the value stays
    ''' inside the SQL literal.
    ''' </summary>
    Private Sub frmHROverBrad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If myDivision Is Nothing = True Then
            myWhere = ""
        Else
            myWhere = "AND s3STAFF.DIVISION='" & Replace(myDivision, "'", "''") & "' "
        End If
        ' A department clause replaces the division clause rather than adding to it, and compares
        ' DEPARTMENT with the department's SYSID looked up by name. If no row matches,
        ' GetDataField returns an empty string and nothing follows the equals sign.
        If myDepartment Is Nothing = False Then
            myWhere = "AND s3STAFF.DEPARTMENT=" & GetDataField("s3STAFFDEPARTMENTS", "SYSID", "DEPARTMENT='" & Replace(myDepartment, "'", "''") & "'")
        End If

        ' Default span runs from yesterday at the current time to today at the current time.
        ' blnTimeEnabled is still False here, so the picker change handlers ignore these
        ' assignments and only the call below draws.
        timeFrom.EditValue = Format(Now, "HH:mm:ss")
        timeTo.EditValue = Format(Now, "HH:mm:ss")
        dateFrom.EditValue = Format(Now.AddDays(-1), "dd/MM/yyyy")
        dateTo.EditValue = Format(Now, "dd/MM/yyyy")

        Call PopChartBrad()
    End Sub

#Region "Chart Selector"
    ''' <summary>
    ''' Options 0, 1 and 3 are per-person charts that ignore the span, so the pickers are disabled
    ''' and the grid shown; options 2 and 4 are time series, so the grid is hidden and the pickers
    ''' enabled after their span is reset.
    ''' </summary>
    Private Sub radioGroupChart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioGroupChart.SelectedIndexChanged
        Select Case radioGroupChart.SelectedIndex
            Case 0
                Call TimeDateEnabled(False)
                gridOver.Visible = True
                Call PopChartBrad()
            Case 1
                Call TimeDateEnabled(False)
                gridOver.Visible = True
                Call PopChartRatio()
            Case 2
                ' Resets the span to the last 24 hours; DateDiff then gives 24 hours, so
                ' PopChartPop plots 25 hourly points.
                timeFrom.EditValue = Format(Now, "HH:mm:ss")
                timeTo.EditValue = Format(Now, "HH:mm:ss")
                dateFrom.EditValue = Format(Now.AddDays(-1), "dd/MM/yyyy")
                dateTo.EditValue = Format(Now, "dd/MM/yyyy")
                Call TimeDateEnabled(True)
                gridOver.Visible = False
                Call PopChartPop()
            Case 3
                Call TimeDateEnabled(False)
                gridOver.Visible = True
                Call PopChartAbsent()
            Case 4
                timeFrom.EditValue = Format(Now, "HH:mm:ss")
                timeTo.EditValue = Format(Now, "HH:mm:ss")
                ' Resets the span to the last twelve months; DateDiff then gives 12 months, so
                ' PopChartJoined plots 13 monthly points.
                dateFrom.EditValue = Format(Now.AddMonths(-12), "dd/MM/yyyy")
                dateTo.EditValue = Format(Now, "dd/MM/yyyy")
                Call TimeDateEnabled(True)
                gridOver.Visible = False
                Call PopChartJoined()
        End Select
    End Sub

#End Region

#Region "Ill Days Show"
    ''' <summary>
    ''' For each enabled staff member in the filter, GetStaffDays supplies two totals: days over all
    ''' Illness and Unauthorised records, and days of those records starting before one month ago.
    ''' The first goes into arrStaffAbsent for the bars and grid, the second into arrHist, and both
    ''' lists are ranked to set the Movement images.
    ''' </summary>
    Private Sub PopChartAbsent()
        'Bars represent the amount of ill/absent days of each staff member, with the names
        '...as argument labels
        Dim myRecordset As ADODB.Recordset
        Dim mySeries As DevExpress.XtraCharts.Series
        Dim IllDaysInfo, StaffInfo, BradfordInfo, StaffInfo2 As StaffClass

        Try
            ' Unlike the Bradford and ratio charts, the grid binding and its columns are not
            ' cleared first; the new list replaces the binding further down.
            Call chartOver.Series.Clear()
            Call arrStaffAbsent.Clear()


            Call SetTitle("Total Staff Member Ill/Absent Days")

            Call arrHist.Clear()

            mySeries = New DevExpress.XtraCharts.Series
            With mySeries
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
                .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
                .Visible = True
                .ChangeView(DevExpress.XtraCharts.ViewType.Bar)
                .PointOptions.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
                chartOver.Series.Add(mySeries)
            End With
            chartOver.Legend.Visible = False
            chartOver.Size = New System.Drawing.Size(670, 300)
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Range.SideMarginsEnabled = False
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 90

            ' The query relies on myWhere beginning with AND, since it follows a WHERE clause that
            ' is always present.
            mySQLString = "SELECT FORENAME + ' ' + SURNAME AS [Name], STAFFID FROM s3STAFF " & _
                      "WHERE ENABLED='True' " & myWhere
            myRecordset = New ADODB.Recordset
            myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)

            ' People are added only while the recordset reports a positive RecordCount; otherwise
            ' the chart and grid are left empty.
            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()
                Do While Not myRecordset.EOF
                    Call arrTemp.Clear()
                    ' arrTemp is assigned the list GetStaffDays returns, which is the form's
                    ' arrGetDays, so both values are read out on this pass before the next call
                    ' clears that list.
                    arrTemp = Me.GetStaffDays(myRecordset.Fields("STAFFID").Value)
                    StaffInfo = New StaffClass(myRecordset.Fields("Name").Value, _
                    myRecordset.Fields("STAFFID").Value, arrTemp.Item(0), Nothing)
                    StaffInfo2 = New StaffClass(myRecordset.Fields("Name").Value, _
                    myRecordset.Fields("STAFFID").Value, arrTemp.Item(1), Nothing)
                    ' Two separate StaffClass objects per person let the current and month-ago
                    ' lists be sorted independently.
                    arrStaffAbsent.Add(StaffInfo)

                    arrHist.Add(StaffInfo2)
                    myRecordset.MoveNext()
                Loop
            End If
            myRecordset.Close()

            ' Both lists are sorted highest first. ArrayList.Sort is not stable, so people with
            ' equal values may land in different orders in the two lists, which then shows as
            ' movement.
            arrStaffAbsent.Sort(New ClassComparer)
            arrHist.Sort(New ClassComparer)

            ' Bars are added in sorted order, so the chart runs from the most days to the fewest.
            For iAloop = 0 To arrStaffAbsent.Count - 1
                StaffInfo = arrStaffAbsent.Item(iAloop)

                With mySeries.Points
                    .Add(New DevExpress.XtraCharts.SeriesPoint(StaffInfo.Name.ToString, _
                                                        New Double() {StaffInfo.myValue}))
                End With

                ' Finds this person's position in the month-ago list. Every person was added to
                ' both lists in the same pass, so each current entry has a match; if one staff ID
                ' appears on several rows, the last matching position decides.
                For iBloop = 0 To arrHist.Count - 1
                    BradfordInfo = arrHist.Item(iBloop)

                    If BradfordInfo.StaffID = StaffInfo.StaffID Then
                        ' Image 0 when the person stands higher now than a month ago, image 2 when
                        ' lower, image 1 when unchanged. Fourth now and seventh then gives iAloop
                        ' 3 and iBloop 6, so image 0.
                        If iAloop < iBloop Then
                            StaffInfo.Movement = Me.overImages.Images.Item(0)
                        ElseIf iAloop > iBloop Then
                            StaffInfo.Movement = Me.overImages.Images.Item(2)
                        ElseIf iAloop = iBloop Then
                            StaffInfo.Movement = Me.overImages.Images.Item(1)
                        End If

                    End If
                Next
            Next

            ' Binding the list makes the grid show the StaffClass properties, including the
            ' Movement images just set.
            gridOver.DataSource = arrStaffAbsent
            gridviewOver.RefreshData()

            ' The lookups by name depend on columns created from the StaffClass properties;
            ' repoPic lets the grid draw the Movement image.
            If gridviewOver.Columns.Count > 0 Then
                Dim x As String = gridviewOver.Columns.Item(2).Name.ToString

                gridviewOver.Columns.Item("StaffID").Visible = False
                gridviewOver.Columns.Item("myValue").Caption = "Days"
                gridviewOver.Columns.Item("Movement").ColumnEdit = repoPic
            End If

            ' Beyond 45 bars the chart is widened to 15 pixels per bar, so 60 people give a width
            ' of 900 pixels.
            If chartOver.Series.Item(0).Points.Count > 45 Then
                chartOver.Size = New System.Drawing.Size(chartOver.Series.Item(0).Points.Count * 15, 300)
            End If

        Catch ex As Exception
            ' Closes the recordset if the failure came while it was open, then reports the error;
            ' the chart keeps whatever points were already added.
            If myRecordset IsNot Nothing AndAlso myRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myRecordset.Close()
            cMsgBoxOK("OK", "There Was An Error Generating The Illness/Absence Chart", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a two-item list for one staff member: index 0 is the total days over all Illness and
    ''' Unauthorised records, index 1 the days of those records whose start is more than one month
    ''' before now. The list is the form-level arrGetDays, cleared on entry, so each call replaces
    ''' the previous result.
    ''' </summary>
    Public Function GetStaffDays(ByVal myStaffID As String) As ArrayList
        Dim myCount As Int32 = 0
        Dim mySQLString As String
        Dim myDays As Int32
        Dim myRecordset As ADODB.Recordset

        Dim hisDayCount As Int32
        Call arrGetDays.Clear()

        hisDayCount = 0
        ' Quotes in the ID are doubled so the value stays inside the SQL string literal.
        myStaffID = Replace(myStaffID, "'", "''")
        mySQLString = "SELECT dSTART, dEND FROM agHRSTAFFATTENDANCE WHERE sSTAFFID='" & myStaffID & "'" & _
                        " AND (sTYPE='Illness' OR sTYPE='Unauthorised')"
        myRecordset = New ADODB.Recordset
        myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)


        If myRecordset.RecordCount > 0 Then
            myRecordset.MoveFirst()
            While Not myRecordset.EOF
                myDays = CInt(DateDiff(DateInterval.Day, _
                        myRecordset.Fields("dSTART").Value, _
                        myRecordset.Fields("dEND").Value)) + 1

                ' Both the start and end dates are counted, so a record that starts and ends on
                ' the same date counts one day. A record from the 3rd to the 7th counts 5.
                If myDays = 0 Then
                    ' A record whose end is one day before its start gives 0 above and is still
                    ' counted as one day.
                    myDays = 1
                End If

                myCount = myCount + myDays

                ' Records starting more than one month before now also count toward the month-ago
                ' total, which PopChartAbsent ranks to set the movement images.
                If CDate(myRecordset.Fields("dSTART").Value) < Now.AddMonths(-1) Then
                    hisDayCount = hisDayCount + myDays
                End If

                myRecordset.MoveNext()
            End While
        End If
        myRecordset.Close()

        ' Total first, month-ago days second; callers read the values by these positions.
        Call arrGetDays.Add(myCount)
        Call arrGetDays.Add(hisDayCount)

        Return arrGetDays
    End Function
#End Region

#Region "SetTitle"
    ''' <summary>
    ''' VB treats Nothing as equal to an empty string in these tests, so an unset division gives the
    ''' all-divisions title; a department is named only when a division is set too.
    ''' </summary>
    Private Sub SetTitle(ByVal Type As String)
        If myDivision <> "" Then
            If myDepartment <> "" Then
                lblTitle.Text = Type & " For The " & myDepartment & " Department Of The " & _
                myDivision & " Divsion"
            Else
                lblTitle.Text = Type & " For The " & myDivision & " Division"
            End If
        Else
            lblTitle.Text = Type & " For All Divisions And Departments"
        End If


    End Sub

#End Region


#Region "Staff Joined Show"
    ''' <summary>
    ''' Counts agHRSTAFFDETAIL rows whose dSTART, and separately whose dEND, fall in each month-long
    ''' window from the From date and time, with one scalar query per window and line. Both series
    ''' use the window start as each point's date.
    ''' </summary>
    Private Sub PopChartJoined()
        'Line graph showing the amount of staff joined and left, month by month, over the
        '...selected time span
        Dim myValPoint As Double
        Dim joinedSeries, leftSeries As DevExpress.XtraCharts.Series

        Try
            Call chartOver.Series.Clear()

            SetTitle("Total Staff Joined and Left Between " & Format(CDate(dateFrom.EditValue), _
                                        "dd/MM/yyyy").ToString & " And " & Format(CDate(dateTo.EditValue), _
                                        "dd/MM/yyyy").ToString)

            joinedSeries = New DevExpress.XtraCharts.Series
            joinedSeries.Name = "Staff Joined"
            With joinedSeries
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
                .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
                .Visible = True
                .ChangeView(DevExpress.XtraCharts.ViewType.Line)
                .PointOptions.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                chartOver.Series.Add(joinedSeries)
            End With
            chartOver.Legend.Visible = True
            chartOver.Size = New System.Drawing.Size(700, 300)
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Range.SideMarginsEnabled = False
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 90

            leftSeries = New DevExpress.XtraCharts.Series
            leftSeries.Name = "Staff Left"
            With leftSeries
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
                .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
                .Visible = True
                .ChangeView(DevExpress.XtraCharts.ViewType.Line)
                .PointOptions.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                chartOver.Series.Add(leftSeries)
            End With

            ' Number of windows minus one. DateDiff in months counts month boundaries crossed, so
            ' 15/01 10:00 to 20/03 10:00 gives 2 and the loop plots windows starting 15/01, 15/02
            ' and 15/03, the last cut off at 20/03 10:00.
            myValPoint = DateDiff(DateInterval.Month, CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                Format(CDate(timeFrom.EditValue), "HH:mm:ss")), _
                CDate(Format(CDate(dateTo.EditValue), "dd/MM/yyyy") & " " & _
                Format(CDate(timeTo.EditValue), "HH:mm:ss")))

            ' The bound is inclusive, so there is at least one window whenever the To date is not
            ' before the From date, even within a single month.
            For iAloop = 0 To myValPoint
                ' Each window runs from the month mark to the next month mark, and no later than
                ' the end of the whole range. Dates go into SQL month first, while the strings
                ' built for CDate are day first.
                mySQLString = "SELECT COUNT (agHRSTAFFDETAIL.sSTAFFID) FROM agHRSTAFFDETAIL " & _
                                "LEFT OUTER JOIN s3STAFF ON agHRSTAFFDETAIL.sSTAFFID = s3STAFF.STAFFID " & _
                                "WHERE agHRSTAFFDETAIL.dSTART >= '" & _
                                Format(CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                                Format(CDate(timeFrom.EditValue), "HH:mm:ss")).AddMonths(iAloop), "MM/dd/yyyy HH:mm:ss") & _
                                "' AND agHRSTAFFDETAIL.dSTART < '" & _
                                Format(CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                                Format(CDate(timeFrom.EditValue), "HH:mm:ss")).AddMonths(iAloop + 1), "MM/dd/yyyy HH:mm:ss") & _
                                "' AND agHRSTAFFDETAIL.dSTART <='" & Format(CDate(dateTo.EditValue), "MM/dd/yyyy") & " " & _
                                Format(CDate(timeTo.EditValue), "HH:mm:ss") & "' " & _
                                myWhere

                ' ExecuteScalar returns the COUNT, which becomes the point's Double value; both
                ' queries run on myDad's OleDb connection.
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                joinedSeries.Points.Add(New DevExpress.XtraCharts.SeriesPoint(CDate( _
                Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & Format(CDate(timeFrom.EditValue), "HH:mm:ss")) _
                .AddMonths(iAloop), New Double() {myExec.ExecuteScalar}))


                ' Same window and limits as above but on dEND, so a person counts as left in the
                ' month their end date falls in.
                mySQLString = "SELECT COUNT (agHRSTAFFDETAIL.sSTAFFID) FROM agHRSTAFFDETAIL " & _
                "LEFT OUTER JOIN s3STAFF ON agHRSTAFFDETAIL.sSTAFFID = s3STAFF.STAFFID " & _
                "WHERE agHRSTAFFDETAIL.dEND >= '" & _
                Format(CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                Format(CDate(timeFrom.EditValue), "HH:mm:ss")).AddMonths(iAloop), "MM/dd/yyyy HH:mm:ss") & _
                    "' AND agHRSTAFFDETAIL.dEND < '" & _
                Format(CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                Format(CDate(timeFrom.EditValue), "HH:mm:ss")).AddMonths(iAloop + 1), "MM/dd/yyyy HH:mm:ss") & _
                    "' AND agHRSTAFFDETAIL.dEND <='" & Format(CDate(dateTo.EditValue), "MM/dd/yyyy") & " " & _
                    Format(CDate(timeTo.EditValue), "HH:mm:ss") & "' " & _
                myWhere

                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                leftSeries.Points.Add(New DevExpress.XtraCharts.SeriesPoint(CDate( _
                Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & Format(CDate(timeFrom.EditValue), "HH:mm:ss")) _
                .AddMonths(iAloop), New Double() {myExec.ExecuteScalar}))
            Next

            ' More than 100 points sets the width to 2 pixels per point, so 150 points give 300
            ' pixels.
            If chartOver.Series.Item(0).Points.Count > 100 Then
                chartOver.Size = New System.Drawing.Size(chartOver.Series.Item(0).Points.Count * 2, 300)
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Generating The Staff Joined/Left Chart", "Error", False, False)
        End Try
    End Sub

#End Region

#Region "Staff Population Show"
    ''' <summary>
    ''' Enables or disables the span pickers and their labels together and records the state in
    ''' blnTimeEnabled, which the picker change handlers check before redrawing.
    ''' </summary>
    Private Sub TimeDateEnabled(ByVal myEnable As Boolean)
        lblTimeFrom.Enabled = myEnable
        lblDateFrom.Enabled = myEnable
        lblTimeTo.Enabled = myEnable
        lblDateTo.Enabled = myEnable
        timeFrom.Enabled = myEnable
        dateFrom.Enabled = myEnable
        timeTo.Enabled = myEnable
        dateTo.Enabled = myEnable
        blnTimeEnabled = myEnable
    End Sub

    Private Sub PopChartPop()
        'Shows the amount of staff that have signed in and out. It does this by:
        '... getting the amount of hours between the two dates, setting this as the ...
        '...loop number. It then calls the staff that have entered between the start date ...
        '...and the start date + the value of the loop number. It then creates a temporary...
        '... array of staff ids, this records the IDs of the staff in the array to avoid ...
        '... duplicating ids. Then the staff that match the current array id are removed ...
        '... from the array. The process is then repeated to see staff that have signed out
        Dim myValPoint As Double
        Dim myRecordset As ADODB.Recordset
        Dim popSeries As DevExpress.XtraCharts.Series
        Dim blnBeenCount As Boolean

        Try
            Call chartOver.Series.Clear()

            SetTitle("Staff Population")

            popSeries = New DevExpress.XtraCharts.Series
            popSeries.Name = "Staff In"
            With popSeries
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
                .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
                .Visible = True
                .ChangeView(DevExpress.XtraCharts.ViewType.Line)
                .PointOptions.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                chartOver.Series.Add(popSeries)
            End With
            chartOver.Legend.Visible = False
            chartOver.Size = New System.Drawing.Size(670, 300)
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Range.SideMarginsEnabled = False
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 90

            myRecordset = New ADODB.Recordset

            ' Hours from the From date and time to the To date and time; the loop runs one more
            ' time than this, so a 24-hour span gives 25 points and a week gives 169.
            myValPoint = DateDiff(DateInterval.Hour, CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                Format(CDate(timeFrom.EditValue), "HH:mm:ss")), _
                CDate(Format(CDate(dateTo.EditValue), "dd/MM/yyyy") & " " & _
                Format(CDate(timeTo.EditValue), "HH:mm:ss")))

            ' Cleared once, not per hour. Each pass re-reads every record from the start of the
            ' span, but adding an ID already listed or removing one that is absent changes
            ' nothing, so after each pass the list holds exactly the staff whose last record, in
            ' SYSHRINOUT order, is IN.
            arrStaffPop.Clear()

            ' Each pass reads records from the start of the span up to i hours after it. Example:
            ' from 08:00, records at 09:00 IN for A, 09:30 IN for B and 10:15 OUT for A give
            ' counts 0, 1, 2 and 1 at 08:00, 09:00, 10:00 and 11:00.
            For iAloop = 0 To myValPoint
                mySQLString = "SELECT sSTAFFID, bSTATUS, dTIME, dDATE FROM agHRINOUT " & _
                "LEFT OUTER JOIN s3STAFF ON agHRINOUT.sSTAFFID = s3STAFF.STAFFID " & _
                "WHERE dDATE + ' ' + dTIME <= '" & _
                Format(CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                CDate(Format(CDate(timeFrom.EditValue), "HH:mm:ss"))).AddHours(iAloop), "MM/dd/yyyy HH:mm:ss") & _
                "' AND dDATE + ' ' + dTIME >= '" & _
                Format(CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & " " & _
                CDate(Format(CDate(timeFrom.EditValue), "HH:mm:ss"))), "MM/dd/yyyy HH:mm:ss") & "' " & _
                myWhere & " ORDER BY SYSHRINOUT"
                ' The same Recordset object is reopened on every pass, so it is closed at the end
                ' of each pass before the next Open.
                myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)

                If myRecordset.RecordCount > 0 Then
                    myRecordset.MoveFirst()

                    Do While Not myRecordset.EOF
                        ' An IN adds the ID only when it is not already listed, so repeated
                        ' sign-ins count once.
                        If myRecordset.Fields("bSTATUS").Value = "IN" Then
                            blnBeenCount = False

                            For iBloop = 0 To arrStaffPop.Count - 1
                                If arrStaffPop.Item(iBloop) = myRecordset.Fields("sSTAFFID").Value Then
                                    blnBeenCount = True
                                End If
                            Next
                            If blnBeenCount = False Then
                                arrStaffPop.Add(myRecordset.Fields("sSTAFFID").Value)
                            End If
                        Else
                            ' Any status other than IN removes the first matching ID and leaves
                            ' the loop; if the ID is not listed nothing changes.
                            For iBloop = 0 To arrStaffPop.Count - 1
                                If arrStaffPop.Item(iBloop) = myRecordset.Fields("sSTAFFID").Value Then
                                    arrStaffPop.RemoveAt(iBloop)
                                    Exit For
                                End If
                            Next
                        End If

                        myRecordset.MoveNext()
                    Loop
                End If

                ' One point per hour mark, valued at the number of IDs listed after this pass.
                With popSeries.Points

                    .Add(New DevExpress.XtraCharts.SeriesPoint(CDate(Format(CDate(dateFrom.EditValue), "dd/MM/yyyy") & _
                " " & Format(CDate(timeFrom.EditValue), "HH:mm:ss")) _
                    .AddHours(iAloop), New Double() {arrStaffPop.Count}))
                End With


                myRecordset.Close()


            Next

            ' More than 100 points sets the width to 2 pixels per point, so a week's 169 points
            ' give 338 pixels.
            If chartOver.Series.Item(0).Points.Count > 100 Then
                chartOver.Size = New System.Drawing.Size(chartOver.Series.Item(0).Points.Count * 2, 300)
            End If

        Catch ex As Exception
            If myRecordset IsNot Nothing AndAlso myRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myRecordset.Close()
            cMsgBoxOK("OK", "There Was An Error Generating The Staff Population Chart", "Error", False, False)
        End Try
    End Sub

#End Region

#Region "Draw Bradford Chart"
    Private Sub PopChartBrad()
        'This charts out bradford scores with the names along the bottom and the bradford
        '...factor in the Y axis (value scale). The current scores and the scores of a month
        '...before are held in arrays of StaffClass, sorted and compared to set the movement
        '...image of each staff member.
        '
        'The movement images are shown in the grid through the repoPic picture editor.
        Dim myColumn As DataColumn

        Dim myRecordset As ADODB.Recordset
        Dim BradInfo, BradInfo2, BradInfo3, BradInfo4 As StaffClass
        Dim SeriesBrad As DevExpress.XtraCharts.Series
        Dim myValue As Double
        Try
            ' The previous grid binding and columns are cleared so the grid starts without the
            ' last chart's columns before arrBrad is bound below.
            Call myOverTable.Clear()
            Call myOverTable.Columns.Clear()
            Call arrHist.Clear()
            gridOver.DataSource = Nothing
            Call gridviewOver.Columns.Clear()
            Call arrBrad.Clear()

            myColumn = New DataColumn
            myColumn.ColumnName = "Name"
            myColumn.Caption = "Name"
            myColumn.DataType = GetType(System.String)
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myOverTable.Columns.Add(myColumn)

            myColumn = New DataColumn
            myColumn.ColumnName = "Staff ID"
            myColumn.DataType = GetType(System.String)
            myColumn.ReadOnly = True
            myOverTable.Columns.Add(myColumn)


            myColumn = New DataColumn
            myColumn.ColumnName = "Bradford No"
            myColumn.Caption = "Bradford No"
            myColumn.DataType = GetType(System.Double)
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myOverTable.Columns.Add(myColumn)

            myColumn = New DataColumn
            myColumn.ColumnName = "Movement"
            myColumn.Caption = "Movement"
            myColumn.DataType = GetType(System.Drawing.Image)
            myColumn.ReadOnly = False
            myColumn.Unique = False
            myOverTable.Columns.Add(myColumn)

            chartOver.Series.Clear()

            SeriesBrad = New DevExpress.XtraCharts.Series
            With SeriesBrad
                .Name = "Bradford Score"
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
                .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
                .Visible = True
                .ChangeView(DevExpress.XtraCharts.ViewType.Bar)
                .PointOptions.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
                chartOver.Series.Add(SeriesBrad)
            End With
            chartOver.Legend.Visible = False
            chartOver.Size = New System.Drawing.Size(670, 300)
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Range.SideMarginsEnabled = False
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 90

            ' Current scores come from agHRSTAFFDETAIL.iBRADFORD; the inner join leaves out
            ' enabled staff with no detail row.
            mySQLString = "SELECT s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Name], s3STAFF.STAFFID, " & _
                            "agHRSTAFFDETAIL.iBRADFORD AS [Bradford No] FROM s3STAFF INNER JOIN agHRSTAFFDETAIL " & _
                            "ON s3STAFF.STAFFID = agHRSTAFFDETAIL.sSTAFFID " & _
                            "WHERE s3STAFF.ENABLED='True' " & myWhere & " ORDER BY iBRADFORD DESC"
            myRecordset = New ADODB.Recordset
            myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)

            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()
                Do While Not myRecordset.EOF
                    myValue = FixNullDbl(myRecordset.Fields("Bradford No").Value)
                    BradInfo = New StaffClass(myRecordset.Fields("Name").Value, _
                    myRecordset.Fields("STAFFID").Value, myValue, Nothing)

                    arrBrad.Add(BradInfo)

                    ' The month-ago score is recomputed from attendance records by
                    ' GetBradfordHistory, which runs two queries per person, so this loop's cost
                    ' grows with the staff count.
                    BradInfo2 = New StaffClass(myRecordset.Fields("Name").Value, _
                    myRecordset.Fields("STAFFID").Value, GetBradfordHistory( _
                    myRecordset.Fields("STAFFID").Value), Nothing)

                    arrHist.Add(BradInfo2)

                    myRecordset.MoveNext()
                Loop
            End If
            myRecordset.Close()

            ' Sorting with ClassComparer gives both lists the same highest-first order the query's
            ' ORDER BY gave the current scores.
            arrBrad.Sort(New ClassComparer)
            arrHist.Sort(New ClassComparer)

            For iAloop = 0 To arrBrad.Count - 1
                BradInfo3 = arrBrad.Item(iAloop)

                With SeriesBrad.Points
                    .Add(New DevExpress.XtraCharts.SeriesPoint(BradInfo3.Name, _
                                                        New Double() {BradInfo3.myValue}))
                End With

                For iBloop = 0 To arrHist.Count - 1
                    BradInfo4 = arrHist.Item(iBloop)

                    If BradInfo3.StaffID = BradInfo4.StaffID Then
                        ' Same mapping as the absence chart: image 0 when the current position is
                        ' higher than the month-ago one, 2 when lower, 1 when equal. Second now
                        ' and first a month ago gives iBloop 0 < iAloop 1, so image 2.
                        If iBloop < iAloop Then
                            BradInfo3.Movement = Me.overImages.Images.Item(2)
                        ElseIf iBloop > iAloop Then
                            BradInfo3.Movement = Me.overImages.Images.Item(0)
                        ElseIf iBloop = iAloop Then
                            BradInfo3.Movement = Me.overImages.Images.Item(1)
                        End If

                    End If
                Next
            Next

            gridOver.DataSource = arrBrad

            ' The column lookups run only when the binding produced columns and at least one
            ' person was found.
            If gridviewOver.Columns.Count > 0 And arrBrad.Count > 0 Then
                gridviewOver.Columns.Item("Movement").ColumnEdit = repoPic
                gridviewOver.Columns.Item("StaffID").Visible = False
                gridviewOver.Columns.Item("myValue").Caption = "Score"
            End If

            If chartOver.Series.Item(0).Points.Count > 45 Then
                chartOver.Size = New System.Drawing.Size(chartOver.Series.Item(0).Points.Count * 15, 300)
            End If

        Catch ex As Exception
            If myRecordset IsNot Nothing AndAlso myRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myRecordset.Close()
            cMsgBoxOK("OK", "There Was An Error Generating The Bradford Scores Chart", "Error", False, False)
        End Try

        ' Set after the Try block, so the title is updated even when drawing fails.
        Call SetTitle("Bradford Scores")
    End Sub

#End Region

#Region "Draw Ratio Chart"
    ''' <summary>
    ''' GetRatio gives each enabled staff member in the filter an all-time ratio and a ratio from
    ''' records before one month ago; both are rounded to two places before ranking, so the movement
    ''' images compare rounded values.
    ''' </summary>
    Private Sub PopChartRatio()
        'This chart divides the hours worked by the hours scheduled for each staff member.
        '... Once this value is found we compare it to the value of a month before and set
        '... the movement image.
        Dim myRecordset As ADODB.Recordset

        Dim SeriesBrad As DevExpress.XtraCharts.Series
        Dim myRatioInfo, myRatioInfo2, myRatioInfo3, myRatioInfo4 As StaffClass

        Try
            Call arrHist.Clear()
            chartOver.Series.Clear()
            arrRatioChart.Clear()
            gridOver.DataSource = Nothing
            Call gridviewOver.Columns.Clear()

            SetTitle("Hours Worked To Hours Scheduled Ratio")

            SeriesBrad = New DevExpress.XtraCharts.Series
            With SeriesBrad
                .Name = "Ratio"
                .ValueScaleType = DevExpress.XtraCharts.ScaleType.Numerical
                .ArgumentScaleType = DevExpress.XtraCharts.ScaleType.Qualitative
                .Visible = True
                .ChangeView(DevExpress.XtraCharts.ViewType.Bar)
                .PointOptions.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
                .PointOptions.ValueNumericOptions.Precision = 2
                chartOver.Series.Add(SeriesBrad)
            End With
            chartOver.Legend.Visible = False
            chartOver.Size = New System.Drawing.Size(670, 300)
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Range.SideMarginsEnabled = False
            CType(chartOver.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 90

            mySQLString = "SELECT FORENAME + ' ' +  SURNAME AS [Name], STAFFID FROM s3STAFF " & _
                        "WHERE ENABLED='True' " & myWhere

            myRecordset = New ADODB.Recordset
            myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)
            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()

                Do While Not myRecordset.EOF

                    Call arrTemp.Clear()
                    ' arrTemp becomes the form's arrRatio list that GetRatio returns, so both
                    ' ratios are read here before the next call clears it.
                    arrTemp = GetRatio(myRecordset.Fields("STAFFID").Value)
                    myRatioInfo = New StaffClass(myRecordset.Fields("Name").Value, _
                    myRecordset.Fields("STAFFID").Value, System.Math.Round(arrTemp(0), 2), Nothing)

                    arrRatioChart.Add(myRatioInfo)

                    myRatioInfo2 = New StaffClass(myRecordset.Fields("Name").Value, _
                    myRecordset.Fields("STAFFID").Value, System.Math.Round(arrTemp(1), 2), Nothing)
                    arrHist.Add(myRatioInfo2)

                    myRecordset.MoveNext()
                Loop
            End If
            myRecordset.Close()

            arrRatioChart.Sort(New ClassComparer)
            arrHist.Sort(New ClassComparer)

            For iAloop = 0 To arrRatioChart.Count - 1
                myRatioInfo3 = arrRatioChart.Item(iAloop)

                With SeriesBrad.Points
                    .Add(New DevExpress.XtraCharts.SeriesPoint(myRatioInfo3.Name.ToString, _
                                                        New Double() {myRatioInfo3.myValue}))
                End With

                For iBloop = 0 To arrHist.Count - 1
                    myRatioInfo4 = arrHist.Item(iBloop)

                    If myRatioInfo4.StaffID = myRatioInfo3.StaffID Then
                        ' Same mapping as the Bradford chart: a higher position now than a month
                        ' ago gives image 0, a lower one image 2, an equal one image 1.
                        If iBloop < iAloop Then
                            myRatioInfo3.Movement = Me.overImages.Images.Item(2)
                        ElseIf iBloop > iAloop Then
                            myRatioInfo3.Movement = Me.overImages.Images.Item(0)
                        ElseIf iBloop = iAloop Then
                            myRatioInfo3.Movement = Me.overImages.Images.Item(1)
                        End If

                    End If
                Next
            Next

            gridOver.DataSource = arrRatioChart

            If gridviewOver.Columns.Count > 0 Then
                Dim x As String = gridviewOver.Columns.Item(0).Name.ToString

                gridviewOver.Columns.Item("Movement").ColumnEdit = repoPic
                gridviewOver.Columns.Item("StaffID").Visible = False
                gridviewOver.Columns.Item("myValue").Caption = "Ratio"
            End If

            If chartOver.Series.Item(0).Points.Count > 45 Then
                chartOver.Size = New System.Drawing.Size(chartOver.Series.Item(0).Points.Count * 15, 300)
            End If
        Catch ex As Exception
            If myRecordset IsNot Nothing AndAlso myRecordset.State = ADODB.ObjectStateEnum.adStateOpen Then myRecordset.Close()
            cMsgBoxOK("OK", "There Was An Error Generating The Staff Hours Worked Ratio Chart", _
            "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Walks one staff member's agHRINOUT records in pairs, previous and current. An IN followed by
    ''' any record adds the hours between the two to the worked total and that day's scheduled hours
    ''' to the scheduled total; two OUTs in a row add only the scheduled hours of the first OUT's
    ''' day. Records dated before one month ago also feed the month-ago totals. The pairing follows
    ''' the row order the provider returns, as the query has no ORDER BY.
    ''' </summary>
    Public Function GetRatio(ByVal StaffID As String) As ArrayList
        Dim myRecordset As ADODB.Recordset
        Dim mySQLString, myDay, myStatus, strOutDay As String
        Dim myDate As Date
        Dim myOutHours, myInHours, myOutHoursGrow, myInHoursGrow As Double
        Dim myDateTime As DateTime
        Dim strStartTime, strEndTime As String
        Dim SchedStart, SchedStart2 As Date
        Dim SchedFin, SchedFin2 As Date

        Try
            Call arrRatio.Clear()
            StaffID = Replace(StaffID, "'", "''")

            mySQLString = "SELECT  agHRINOUT.dTIME AS Time, agHRINOUT.dDATE AS Date, " & _
                "agHRINOUT.bSTATUS AS Status, agHRSTAFFHOURS.* FROM agHRINOUT " & _
                "LEFT OUTER JOIN agHRSTAFFHOURS ON agHRINOUT.sSTAFFID = agHRSTAFFHOURS.sSTAFFID " & _
                "WHERE agHRINOUT.sSTAFFID ='" & StaffID & "'"
            myOutHours = 0
            myInHours = 0
            myOutHoursGrow = 0
            myInHoursGrow = 0
            myRecordset = New ADODB.Recordset
            myDay = ""
            myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)

            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()
                ' The first record only seeds the previous date-time and status; pairs start with
                ' the second record.
                myDate = CDate(Format(myRecordset.Fields("Date").Value, "dd/MM/yyyy") & " " & _
                Format(myRecordset.Fields("Time").Value, "HH:mm:ss"))
                myStatus = myRecordset.Fields("Status").Value
                If myRecordset.EOF = False Then
                    myRecordset.MoveNext()

                    Do While Not myRecordset.EOF
                        ' myDay is the current record's weekday name, used for the IN case.
                        myDateTime = myRecordset.Fields("Date").Value
                        myDay = myDateTime.DayOfWeek.ToString
                        Select Case myStatus
                            Case "OUT"
                                If myRecordset.Fields("Status").Value.ToString = "OUT" Then
                                    strOutDay = myDate.DayOfWeek.ToString
                                    ' The column name is built from the first three letters of the
                                    ' weekday name, so a Monday gives dMONSTART and dMONFIN.
                                    strStartTime = GetDataField("agHRSTAFFHOURS", "d" & UCase(Mid( _
                                        strOutDay, 1, 3)) & _
                                        "START", "sSTAFFID='" & StaffID & "'")
                                    strEndTime = GetDataField("agHRSTAFFHOURS", "d" & UCase(Mid( _
                                        strOutDay, 1, 3)) & _
                                        "FIN", "sSTAFFID='" & StaffID & "'")

                                    ' Reset for each pair so a day with no stored start or finish
                                    ' adds nothing instead of reusing an earlier day's times.
                                    SchedStart = Nothing
                                    SchedFin = Nothing
                                    If strStartTime <> "" And strEndTime <> "" Then
                                        SchedStart = CDate(strStartTime)
                                        SchedFin = CDate(strEndTime)
                                    End If
                                    If SchedStart <> Nothing And SchedFin <> Nothing Then
                                        ' DateDiff returns the second date minus the first, so
                                        ' this adds start minus finish: a 09:00 to 17:00 schedule
                                        ' adds -8. Worked hours are taken the same way round, so
                                        ' the signs cancel in the final ratio.
                                        myOutHours = myOutHours + DateDiff(DateInterval.Hour, SchedFin, SchedStart)
                                        If myRecordset.Fields("Date").Value < Format(Now.AddMonths(-1), "dd/MM/yyyy") Then
                                            myOutHoursGrow = myOutHoursGrow + _
                                            DateDiff(DateInterval.Hour, SchedFin, SchedStart)
                                        End If
                                    End If

                                End If

                            ' After an IN, the scheduled hours are those of the current record's
                            ' weekday.
                            Case "IN"
                                strStartTime = GetDataField("agHRSTAFFHOURS", "d" & UCase(Mid( _
                                          myDay, 1, 3)) & _
                                          "START", "sSTAFFID='" & StaffID & "'")
                                strEndTime = GetDataField("agHRSTAFFHOURS", "d" & UCase(Mid( _
                                        myDay, 1, 3)) & _
                                        "FIN", "sSTAFFID='" & StaffID & "'")

                                SchedStart2 = Nothing
                                SchedFin2 = Nothing
                                If strStartTime <> "" And strEndTime <> "" Then
                                    SchedStart2 = CDate(strStartTime)
                                    SchedFin2 = CDate(strEndTime)
                                End If
                                ' Hours taken as previous minus current: IN at 09:00 then OUT at
                                ' 17:00 adds -8, which against a -8 scheduled day gives a ratio of
                                ' 1.
                                myInHours = myInHours + _
                                DateDiff(DateInterval.Hour, CDate(Format(myRecordset.Fields("Date").Value, _
                                    "dd/MM/yyyy") & " " & Format(myRecordset.Fields("Time").Value, "HH:mm:ss")), myDate)
                                myDateTime = myRecordset.Fields("Date").Value
                                myDay = myDateTime.DayOfWeek.ToString
                                If SchedStart2 <> Nothing And SchedFin2 <> Nothing Then
                                    myOutHours = myOutHours + _
                                    DateDiff(DateInterval.Hour, SchedFin2, SchedStart2)
                                End If
                                If myRecordset.Fields("Date").Value < Format(Now.AddMonths(-1), "dd/MM/yyyy") Then
                                    myInHoursGrow = myInHoursGrow + _
                                     DateDiff(DateInterval.Hour, CDate(Format(myRecordset.Fields( _
                                         "Date").Value, "dd/MM/yyyy") & " " & _
                                         Format(myRecordset.Fields("Time").Value, "HH:mm:ss")), _
                                    myDate)
                                    If SchedStart2 <> Nothing And SchedFin2 <> Nothing Then
                                        myOutHoursGrow = myOutHoursGrow + _
                                         DateDiff(DateInterval.Hour, SchedFin2, SchedStart2)
                                    End If
                                End If

                        End Select
                        ' The current record becomes the previous one for the next pair, whichever
                        ' case ran above.
                        myDate = CDate(Format(myRecordset.Fields("Date").Value, "dd/MM/yyyy") & " " & _
                        Format(myRecordset.Fields("Time").Value, "HH:mm:ss"))
                        myStatus = myRecordset.Fields("Status").Value
                        myRecordset.MoveNext()
                    Loop
                End If
            End If
            myRecordset.Close()

            ' A zero scheduled total gives a ratio of 0 rather than a division by zero; the
            ' month-ago pair below is handled the same way.
            If myOutHours <> 0 Then
                Call arrRatio.Add(myInHours / myOutHours)
            Else
                Call arrRatio.Add(0)
            End If

            If myOutHoursGrow <> 0 Then
                Call arrRatio.Add(myInHoursGrow / myOutHoursGrow)
            Else
                Call arrRatio.Add(0)
            End If

        Catch ex As Exception

        End Try

        ' Returned even after an exception, which the Catch above discards, so the list may then
        ' hold fewer than two values.
        Return arrRatio
    End Function

#End Region

    ''' <summary>
    ''' Returns the first value of myField in myTable matching the WHERE text, converted to a date.
    ''' Field, table and filter are placed into the SQL as given, so callers quote any values
    ''' themselves.
    ''' </summary>
    Public Function GetDate(ByVal myTable As String, ByVal myField As String, _
    ByVal myWhere As String) As DateTime
        Dim returnVal As Date = Now

        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection

        returnVal = myExec.ExecuteScalar()

        Return returnVal
    End Function

#Region "Bradford Loop History"
    ''' <summary>
    ''' Computes a staff member's Bradford factor from Illness and Unauthorised records that started
    ''' more than one month before now. Records are grouped into spells, a new spell starting when a
    ''' work day passes between one record and the next, and the factor uses the spell count and the
    ''' total number of records, not days.
    ''' </summary>
    Public Function GetBradfordHistory(ByVal StaffID As String) As Double
        Dim myRecordset As ADODB.Recordset
        Dim mySQLString As String
        Dim myRetVal As Double
        Dim iloop, iTotNo As Int32

        Dim thisBrad, bradPrev As Bradford

        Call arrBradford.Clear()
        Call arrWorkDays.Clear()
        StaffID = Replace(StaffID, "'", "''")

        myRecordset = New ADODB.Recordset

        ' Start-time columns whose positions 0 to 6 become arrWorkDays entries; a null column adds
        ' no entry for that position.
        mySQLString = "SELECT dMONSTART, dTUESTART, dWEDSTART, dTHUSTART, dFRISTART, dSATSTART, " & _
                        "dSUNSTART " & _
                            "FROM agHRSTAFFHOURS WHERE sSTAFFID='" & StaffID & "'"
        myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)

        ' No hours row leaves arrWorkDays empty, so no record ever starts a new spell and all
        ' records form one: five records give 1 × 1 × 5 = 5.
        If myRecordset.RecordCount > 0 Then
            myRecordset.MoveFirst()
            If myRecordset.Fields("dMONSTART").Value Is System.DBNull.Value = False Then
                arrWorkDays.Add(0)
            End If
            If myRecordset.Fields("dTUESTART").Value Is System.DBNull.Value = False Then
                arrWorkDays.Add(1)
            End If
            If myRecordset.Fields("dWEDSTART").Value Is System.DBNull.Value = False Then
                arrWorkDays.Add(2)
            End If
            If myRecordset.Fields("dTHUSTART").Value Is System.DBNull.Value = False Then
                arrWorkDays.Add(3)
            End If
            If myRecordset.Fields("dFRISTART").Value Is System.DBNull.Value = False Then
                arrWorkDays.Add(4)
            End If
            If myRecordset.Fields("dSATSTART").Value Is System.DBNull.Value = False Then
                arrWorkDays.Add(5)
            End If
            If myRecordset.Fields("dSUNSTART").Value Is System.DBNull.Value = False Then
                arrWorkDays.Add(6)
            End If

        End If
        myRecordset.Close()

        Call arrBradford.Clear()

        ' Records are read in SYSHRSTAFFATTENDANCE order; a record whose start is not after the
        ' spell's latest start checks no dates and joins the current spell.
        mySQLString = "SELECT dSTART FROM agHRSTAFFATTENDANCE WHERE sSTAFFID='" & StaffID & _
                            "' AND (sTYPE='Unauthorised' OR sTYPE='Illness') AND dSTART <'" & _
                            Format(Now.AddMonths(-1), "MM/dd/yyyy HH:mm:ss") & _
                            "' ORDER BY SYSHRSTAFFATTENDANCE"

        Dim myDate As Date

        myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)
        If myRecordset.RecordCount > 0 Then
            myRecordset.MoveFirst()
            Do While Not myRecordset.EOF

                If arrBradford.Count = 0 Then
                    ' Assigning Nothing resets every field of the structure to its default before
                    ' the spell is filled in. The record itself is counted when it joins below.
                    bradPrev = Nothing
                    bradPrev.Total = 0
                    bradPrev.myDate = CDate(myRecordset.Fields("dSTART").Value)
                    arrBradford.Add(bradPrev)
                End If

                ' Reads the latest spell; for the first record this is the spell just created with
                ' Total 0.
                thisBrad = arrBradford.Item(arrBradford.Count - 1)

                myDate = thisBrad.myDate.AddDays(1)

                Dim flagStart As Boolean = False

                ' A new spell starts only if some date strictly between the spell's latest start and
                ' this record's start has a DayOfWeek equal to one of the arrWorkDays indexes.
                ' Otherwise the record joins the current spell. The gap is measured from the
                ' spell's latest start, because myDate moves on as records join.
                Do While myDate < myRecordset.Fields("dSTART").Value
                    For iTotNo = 0 To arrWorkDays.Count - 1
                        If myDate.DayOfWeek = arrWorkDays.Item(iTotNo) Then
                            flagStart = True
                        End If
                    Next
                    myDate = myDate.AddDays(1)
                Loop


                ' A new spell counts this record at once with Total 1, unlike the first spell,
                ' which gains its first count on the join path.
                If flagStart = True Then
                    bradPrev = Nothing
                    bradPrev.Total = 1
                    bradPrev.myDate = CDate(myRecordset.Fields("dSTART").Value)
                    arrBradford.Add(bradPrev)

                Else
                    ' Bradford is a Structure, so thisBrad is a copy of the list entry. The next
                    ' lines write it back; without that, the added record would be lost.
                    thisBrad.Total = thisBrad.Total + 1
                    thisBrad.myDate = CDate(myRecordset.Fields("dSTART").Value)
                    arrBradford.Item(arrBradford.Count - 1) = thisBrad
                End If

                myRecordset.MoveNext()

            Loop
        End If
        myRecordset.Close()

        iloop = 0

        ' Sums the record counts of all spells, the second input of the factor.
        For iTotNo = 0 To arrBradford.Count - 1
            thisBrad = arrBradford.Item(iTotNo)
            iloop = iloop + thisBrad.Total
        Next

        ' Records on the 1st and 2nd share a spell, as no date lies between them; a third on the
        ' 10th starts a new spell if any date from the 3rd to the 9th matches a work day, giving 2
        ' spells, 3 records and a factor of 2 × 2 × 3 = 12. With no records the factor is 0.
        myRetVal = CalcBradfordFactor(arrBradford.Count, iloop)

        Return myRetVal

    End Function


#End Region

    ''' <summary>
    ''' Squares the spell count and multiplies by the total: 3 spells over 10 records gives 90. The
    ''' ^ operator works in Double and the result is converted to Int32 on return, so a value beyond
    ''' Int32 range raises an OverflowException.
    ''' </summary>
    Public Function CalcBradfordFactor(ByVal myOccNo As Int32, ByVal myTotalDayNo As Int32) As Int32
        Return (myOccNo ^ 2) * (myTotalDayNo)
    End Function

#Region "Get Data Values"


    ''' <summary>
    ''' Returns the first value of myField from myTable matching the WHERE text as a string, or an
    ''' empty string when no row matches or the value is null. It overwrites the form's mySQLString
    ''' and the myExec command text.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, _
    ByVal myWhere As String) As String
        Dim returnVal As Object

        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection

        returnVal = myExec.ExecuteScalar()

        If returnVal Is Nothing = True Or returnVal Is System.DBNull.Value Then returnVal = ""

        Return returnVal
    End Function
#End Region

    ''' <summary>
    ''' Runs only while the pickers are enabled. A To date earlier than the From date is refused
    ''' with a message and set equal to From, with the To time raised to the From time when needed;
    ''' then the population or joined/left chart is redrawn for the new span.
    ''' </summary>
    Private Sub dateTo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateTo.EditValueChanged
        Dim iLoop As Int32
        If blnTimeEnabled = True Then
            If dateTo.EditValue < dateFrom.EditValue Then
                cMsgBoxOK("OK", "Date To cannot be earlier than Date From", "Error", False, False)
                dateTo.EditValue = dateFrom.EditValue

                If timeTo.EditValue < timeFrom.EditValue Then
                    timeTo.EditValue = timeFrom.EditValue
                End If
            End If

            ' Option 3 ignores the span, so nothing is redrawn for it.
            Select Case radioGroupChart.SelectedIndex
                Case 2 ' Staff Population
                    Call PopChartPop()
                Case 3 ' Total days sick/absent

                Case 4 ' Staff joined and left
                    Call PopChartJoined()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the To-date check: a From date later than To is set equal to To, and the From time
    ''' lowered when needed, before the current time-series chart is redrawn.
    ''' </summary>
    Private Sub dateFrom_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateFrom.EditValueChanged
        Dim iLoop As Int32
        If blnTimeEnabled = True Then
            If dateFrom.EditValue > dateTo.EditValue Then
                cMsgBoxOK("OK", "Date From cannot be later than Date To", "Error", False, False)
                dateFrom.EditValue = dateTo.EditValue
                If timeFrom.EditValue > timeTo.EditValue Then
                    timeFrom.EditValue = timeTo.EditValue
                End If
            End If

            Select Case radioGroupChart.SelectedIndex
                Case 2 ' Staff Population
                    Call PopChartPop()
                Case 3 ' Total days sick/absent

                Case 4 ' Staff joined and left
                    Call PopChartJoined()
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Times are compared only when both dates are equal, since on different dates any pair of
    ''' times still leaves the span in order.
    ''' </summary>
    Private Sub timeFrom_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles timeFrom.EditValueChanged
        If blnTimeEnabled = True Then
            If dateFrom.EditValue = dateTo.EditValue Then
                If timeFrom.EditValue > timeTo.EditValue Then

                    cMsgBoxOK("OK", "Time from cannot be later than Time To", "Error", False, False)
                    timeFrom.EditValue = timeTo.EditValue

                End If
            End If
            Select Case radioGroupChart.SelectedIndex
                Case 2 ' Staff Population
                    Call PopChartPop()
                Case 3 ' Total days sick/absent

                Case 4 ' Staff joined and left
                    Call PopChartJoined()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the From-time check: on the same date a To time earlier than the From time is
    ''' raised to it before redrawing.
    ''' </summary>
    Private Sub timeTo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles timeTo.EditValueChanged
        If blnTimeEnabled = True Then
            If dateTo.EditValue = dateFrom.EditValue Then
                If timeTo.EditValue < timeFrom.EditValue Then

                    cMsgBoxOK("OK", "Time To cannot be earlier than Time From", "Error", False, False)
                    timeTo.EditValue = timeFrom.EditValue
                End If
            End If


            Select Case radioGroupChart.SelectedIndex
                Case 2 ' Staff Population
                    Call PopChartPop()
                Case 3 ' Total days sick/absent

                Case 4 ' Staff joined and left
                    Call PopChartJoined()
            End Select

        End If
    End Sub


#Region "Standard Datastore Code"
    ''' <summary>
    ''' Shows help for the control under the mouse, named by the form, the control and the control's
    ''' text; a control whose text cannot be read or is empty uses Help.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHelpName As String

        Try
            myHelpName = sender.text
        Catch ex As Exception
            myHelpName = "Help"
        End Try

        If myHelpName = "" Then myHelpName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myHelpName, Nothing)
    End Sub
    ''' <summary>
    ''' Attaches DoHelp to the MouseHover event of every control on the form, recursing into
    ''' containers first; controls added after Load get no handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each myCont As Control In ParentCont.Controls
            If myCont.Controls.Count > 0 Then Call ItterateControls(myCont)
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' A second Load handler: alongside frmHROverBrad_Load it wires the hover help for every
    ''' control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub
#End Region

End Class
