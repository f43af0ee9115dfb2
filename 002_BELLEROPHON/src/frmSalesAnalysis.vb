' Draws a period-by-period order chart for one accounting year, with an optional data grid beside
' it. The user ticks sales outlets or customer types in a checked list, which GetOutlets or
' GetCustTypes fill. PopChart picks one of four query builders, runs the SQL over the parent
' form's ADO connection and loads the result into a DataSet. It then adds one chart series per
' ticked measure, per checked item and, if asked, per prior year. Each series finds its data by a
' column name such as ORDERS1 or PRICE0L that the builder created, so the two sides must agree.
' frmStart must run first to load the list, find the current period, fill the year box and draw
' the first chart.
Imports System.Data.OleDb
Imports ADODB

''' <summary>
''' Keeps no cached results between redraws: every PopChart call builds and runs a fresh query from
''' the current state of the controls.
''' </summary>
Public Class frmSalesAnalysis
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies myConnection, the ADO connection every query here runs on, and is passed to
    ''' ShowHelp and DelUserScreen. It must be set before frmStart is called, since every step of
    ''' frmStart reads it.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only its bSalesAna flag is touched, cleared when this form is disposed; a failure doing so
    ''' is swallowed.
    ''' </summary>
    Public myMum As frmBellerophon
    Dim myArray(2, 13) As Integer
    Public bCustAnalysis As Boolean
    ''' <summary>
    ''' Set to "Sales Outlets" or "Customer Types" by rbSales_Click; it becomes the list's column
    ''' header and the "by ..." part of the chart title that each query builder writes.
    ''' </summary>
    Dim myOutText As String
    ''' <summary>
    ''' This and the next three fields are filled by CalcPeriodNo from the accounting period that
    ''' contains today. They keep their previous values when no period matches.
    ''' </summary>
    Dim myPeriodStartDate As Date
    Dim myPeriodEndDate As Date
    ''' <summary>
    ''' Read by getYears to preselect the chosen year, so CalcPeriodNo has to run before getYears.
    ''' </summary>
    Dim myPeriodYear As String
    Dim myPeriodOneStartDate As Date
    ''' <summary>
    ''' Stays 0 until CalcPeriodNo finds a period whose start and end dates enclose today.
    ''' </summary>
    Dim myCurrentPeriod As Short = 0
    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared standard colour over the client area, on
    ''' top of the base background. On Error Resume Next keeps a failure here from raising during a
    ''' repaint.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set, only the base background shows; the brush is still created and then
        ' disposed either way.
        If Not bRemote Then e.Graphics.FillRectangle(brush, Me.ClientRectangle)
        brush.Dispose()
    End Sub
    ''' <summary>
    ''' Builds the customer-type query that also returns unit totals. It has the same layout as
    ''' getSQL2, but each checked item's subqueries join orders to s3CUSTOMER on CUSTID and filter
    ''' on the customer's TYPE instead of the order's SALESOUTLET. PopChart uses it when the
    ''' customer-type view is shown and the units box is ticked.
    ''' </summary>
    Private Function getSQLcust2(ByVal myBy As String, ByVal myYear As String) As String
        ' Lowers each four-digit half of the year text by one: characters 1-4 and 6-9 go through
        ' Val, minus one, Str and Trim, which strips the leading space Str adds to positive
        ' numbers. For example, "1000/1001" becomes "999/1000". The result is only used to find
        ' the matching period of the prior year.
        Dim myPriorYear As String = Trim(Str(Val(Mid(myYear, 1, 4)) - 1)) & "/" & Trim(Str(Val(Mid(myYear, 6, 4)) - 1))
        Dim myDateSelect As String = "s3ORDERS.ORDDATE"
        ' Intake counts an order by its order date; output counts it by the sACTDATE in
        ' s3ORDERINFO. The chosen column is spliced into every subquery below. The chart title is
        ' also set here, so calling any builder changes the visible title before the query has
        ' even run.
        If Me.rbIntake.Checked Then
            myDateSelect = "s3ORDERS.ORDDATE"
            Me.Chart1.Titles(0).Text = "Order Intake by " & myBy & " " & myYear
        Else
            myDateSelect = "s3ORDERINFO.sACTDATE"
            Me.Chart1.Titles(0).Text = "Order Output by " & myBy & " " & myYear
        End If
        ' The outer query returns one row per accounting period of the chosen year. Every measure
        ' added below is a correlated scalar subquery bound to that row's pPeriodStart and
        ' pPeriodEnd, both ends inclusive.
        Dim mySQL As String = "SELECT     s3ACCOUNTPERIODS.pYEAR,  s3ACCOUNTPERIODS.pPeriodNo,  s3ACCOUNTPERIODS.pPeriodStart,  s3ACCOUNTPERIODS.pPeriodEnd"
        ' The all-items columns carry suffix 0. ORDERS0 counts orders, PRICE0 adds the thirteen
        ' price components and divides by 1000 so the value is in thousands, and UNITS0 sums
        ' detail quantities only for stock whose type code is '1'. None of them is filtered by
        ' customer type, even in this view.
        If Me.cbAll.Checked Then
            mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where (("
            mySQL = mySQL & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & "<= s3ACCOUNTPERIODS.pPERIODEND))) AS ORDERS0, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) ) AS PRICE0  ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd)) as UNITS0"
            ' The same three measures again with an L suffix, but over the window of the same
            ' period number in the prior year, looked up in s3ACCOUNTPERIOD2. If that table has no
            ' such row, both bounds are NULL, no order matches, the count comes back 0 and the
            ' sums come back NULL.
            If Me.cbPrevYear.Checked Then
                mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & "<= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')))) AS ORDERS0L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) ) AS PRICE0L  ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "'))) as UNITS0L"
            End If
        End If
        ' Suffixes for checked items start at 1 because 0 belongs to the all-items columns.
        ' PopChart relies on the nth item in CheckedItems owning ORDERSn, PRICEn and UNITSn plus
        ' their L twins. The list must therefore not change between building the query and adding
        ' the series.
        Dim ii As Integer = 1
        For Each myLVI As ListViewItem In Me.lvSalesOutlets.CheckedItems
            Dim mySQLL As String
            ' Val turns the item's first column, the SYSID loaded by GetCustTypes, into the number
            ' compared with s3CUSTOMER.TYPE. Text that does not start with a number becomes 0.
            mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID  INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  where ((" & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPERIODEND) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & ", (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID INNER JOIN s3CUSTOMER on s3ORDERS.CUSTID=s3CUSTOMER.SYSID WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii)) & " ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID INNER JOIN s3CUSTOMER on s3ORDERS.CUSTID = s3CUSTOMER.SYSID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & " ) as UNITS" & Trim(Str(ii))
            mySQL = mySQL & mySQLL
            If Me.cbPrevYear.Checked Then
                mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID  INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & "L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID INNER JOIN s3CUSTOMER on s3ORDERS.CUSTID=s3CUSTOMER.SYSID WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii)) & "L ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID INNER JOIN s3CUSTOMER on s3ORDERS.CUSTID = s3CUSTOMER.SYSID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & " ) as UNITS" & Trim(Str(ii)) & "L"
                mySQL = mySQL & mySQLL
            End If
            ii = ii + 1
        Next
        ' Single quotes in the year are doubled so they cannot close the literal early. Sorting by
        ' period number gives the x-axis its left-to-right order.
        mySQL = mySQL & " FROM s3ACCOUNTPERIODS WHERE s3ACCOUNTPERIODS.pYEAR='" & Replace(myYear, "'", "''") & "' ORDER BY pPERIODNO"
        getSQLcust2 = mySQL
    End Function
    ''' <summary>
    ''' Sales-outlet query with unit columns: each checked outlet's count, value and units are
    ''' filtered on s3ORDERS.SALESOUTLET equal to the outlet's SYSID. PopChart calls it in the
    ''' outlet view whenever the units box is ticked.
    ''' </summary>
    Private Function getSQL2(ByVal myBy As String, ByVal myYear As String) As String
        Dim myPriorYear As String = Trim(Str(Val(Mid(myYear, 1, 4)) - 1)) & "/" & Trim(Str(Val(Mid(myYear, 6, 4)) - 1))
        Dim myDateSelect As String = "s3ORDERS.ORDDATE"
        If Me.rbIntake.Checked Then
            myDateSelect = "s3ORDERS.ORDDATE"
            Me.Chart1.Titles(0).Text = "Order Intake by " & myBy & " " & myYear
        Else
            myDateSelect = "s3ORDERINFO.sACTDATE"
            Me.Chart1.Titles(0).Text = "Order Output by " & myBy & " " & myYear
        End If
        Dim mySQL As String = "SELECT     s3ACCOUNTPERIODS.pYEAR,  s3ACCOUNTPERIODS.pPeriodNo,  s3ACCOUNTPERIODS.pPeriodStart,  s3ACCOUNTPERIODS.pPeriodEnd"
        If Me.cbAll.Checked Then
            ' The ORDERS0 count inner-joins s3SALESOUTLETS, so only orders whose outlet has a row
            ' there are counted. The PRICE0 and UNITS0 subqueries do not join that table.
            mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where (("
            mySQL = mySQL & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPERIODEND))) AS ORDERS0, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) ) AS PRICE0  ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd)) as UNITS0"
            If Me.cbPrevYear.Checked Then
                mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')))) AS ORDERS0L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) ) AS PRICE0L  ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "'))) as UNITS0L"
            End If
        End If
        Dim ii As Integer = 1
        For Each myLVI As ListViewItem In Me.lvSalesOutlets.CheckedItems
            Dim mySQLL As String
            ' No customer join is needed here because the outlet is stored on the order itself.
            ' The same three column names per item are produced as in the customer-type builder,
            ' so PopChart's series code works for both.
            mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID  INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  where ((" & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPERIODEND) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & ", (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii)) & " ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & " ) as UNITS" & Trim(Str(ii))
            mySQL = mySQL & mySQLL
            If Me.cbPrevYear.Checked Then
                mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID  INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & "L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii)) & "L ,(SELECT     SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM         s3ORDERS INNER JOIN s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & " ) as UNITS" & Trim(Str(ii)) & "L"
                mySQL = mySQL & mySQLL
            End If
            ii = ii + 1
        Next
        mySQL = mySQL & " FROM s3ACCOUNTPERIODS WHERE s3ACCOUNTPERIODS.pYEAR='" & Replace(myYear, "'", "''") & "' ORDER BY pPERIODno"
        getSQL2 = mySQL
    End Function
    ''' <summary>
    ''' Outlet query without units: the same columns as getSQL2 minus every UNITS column. PopChart
    ''' only calls it when the units box is clear, so no units series ever looks for a column this
    ''' query lacks.
    ''' </summary>
    Private Function getSQL(ByVal myBy As String, ByVal myYear As String) As String
        Dim myPriorYear As String = Trim(Str(Val(Mid(myYear, 1, 4)) - 1)) & "/" & Trim(Str(Val(Mid(myYear, 6, 4)) - 1))
        Dim myDateSelect As String = "s3ORDERS.ORDDATE"
        If Me.rbIntake.Checked Then
            myDateSelect = "s3ORDERS.ORDDATE"
            Me.Chart1.Titles(0).Text = "Order Intake by " & myBy & " " & myYear
        Else
            myDateSelect = "s3ORDERINFO.sACTDATE"
            Me.Chart1.Titles(0).Text = "Order Output by " & myBy & " " & myYear
        End If
        Dim mySQL As String = "SELECT     s3ACCOUNTPERIODS.pYEAR,  s3ACCOUNTPERIODS.pPeriodNo,  s3ACCOUNTPERIODS.pPeriodStart,  s3ACCOUNTPERIODS.pPeriodEnd"
        If Me.cbAll.Checked Then
            mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where (("
            ' With no units requested, the all-items block stops at ORDERS0 and PRICE0; the
            ' trailing space keeps the next fragment from running into the alias.
            mySQL = mySQL & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPERIODEND))) AS ORDERS0, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) ) AS PRICE0 "
            If Me.cbPrevYear.Checked Then
                mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEND from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')))) AS ORDERS0L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) ) AS PRICE0L "
            End If
        End If
        Dim ii As Integer = 1
        For Each myLVI As ListViewItem In Me.lvSalesOutlets.CheckedItems
            Dim mySQLL As String
            ' Each checked outlet adds ORDERSn and PRICEn, both filtered on the order's own
            ' SALESOUTLET.
            mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID  INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  where ((" & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & "<= s3ACCOUNTPERIODS.pPERIODEND) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & ", (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii))
            mySQL = mySQL & mySQLL
            If Me.cbPrevYear.Checked Then
                ' Prior-year twins for the outlet use the matching period window from
                ' s3ACCOUNTPERIOD2 and get an L appended to their suffix.
                mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEND from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "'))AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & "L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3ORDERS.SALESOUTLET=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii)) & "L"
                mySQL = mySQL & mySQLL
            End If
            ii = ii + 1
        Next
        mySQL = mySQL & " FROM s3ACCOUNTPERIODS WHERE s3ACCOUNTPERIODS.pYEAR='" & Replace(myYear, "'", "''") & "' ORDER BY pPERIODno"
        getSQL = mySQL
    End Function
    ''' <summary>
    ''' Customer-type query without units: per period, a count and a value for all orders (if asked)
    ''' and for each checked customer type. PopChart calls it in the customer-type view when the
    ''' units box is clear.
    ''' </summary>
    Private Function getSQLCust(ByVal myBy As String, ByVal myYear As String) As String
        Dim myPriorYear As String = Trim(Str(Val(Mid(myYear, 1, 4)) - 1)) & "/" & Trim(Str(Val(Mid(myYear, 6, 4)) - 1))
        Dim myDateSelect As String = "s3ORDERS.ORDDATE"
        If Me.rbIntake.Checked Then
            myDateSelect = "s3ORDERS.ORDDATE"
            Me.Chart1.Titles(0).Text = "Order Intake by " & myBy & " " & myYear
        Else
            myDateSelect = "s3ORDERINFO.sACTDATE"
            Me.Chart1.Titles(0).Text = "Order Output by " & myBy & " " & myYear
        End If
        Dim mySQL As String = "SELECT     s3ACCOUNTPERIODS.pYEAR,  s3ACCOUNTPERIODS.pPeriodNo,  s3ACCOUNTPERIODS.pPeriodStart,  s3ACCOUNTPERIODS.pPeriodEnd"
        If Me.cbAll.Checked Then
            ' The all-items columns are computed exactly as in the outlet view, so "All Outlets"
            ' figures mean every order whatever its customer type.
            mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where (("
            mySQL = mySQL & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPERIODEND))) AS ORDERS0, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) ) AS PRICE0 "
            If Me.cbPrevYear.Checked Then
                mySQL = mySQL & ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodend from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')))) AS ORDERS0L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodend from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) ) AS PRICE0L "
            End If
        End If
        Dim ii As Integer = 1
        For Each myLVI As ListViewItem In Me.lvSalesOutlets.CheckedItems
            Dim mySQLL As String
            ' Both subqueries inner-join s3CUSTOMER on CUSTID, so an order whose customer has no
            ' row there is left out of every per-type figure.
            mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  where ((" & myDateSelect & " >= s3ACCOUNTPERIODS.pPERIODSTART) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPERIODEND) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & ", (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID INNER JOIN s3CUSTOMER on s3ORDERS.CUSTID = s3CUSTOMER.SYSID WHERE (" & myDateSelect & " >= s3ACCOUNTPERIODS.pPeriodStart) AND (" & myDateSelect & " <= s3ACCOUNTPERIODS.pPeriodEnd) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii))
            mySQL = mySQL & mySQLL
            If Me.cbPrevYear.Checked Then
                ' Prior-year per-type columns combine the customer-type filter with the prior-year
                ' window, under names ORDERSnL and PRICEnL.
                mySQLL = ", (SELECT COUNT(s3ORDERS.SYSID) AS Expr1 FROM s3ORDERS INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID  where ((" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ")) AS ORDERS" & Trim(Str(ii)) & "L, (SELECT CONVERT(decimal(12,2),(SUM((sFURN)+ (sAPPL)+(sTILE)+ (sFITT)+(sFLOOR)+ (sENV)+ (sTILEFIT)+ (sFLOORFIT)+(sPARTP)+ (sCARR)+ (sLOAD)+ (sCOVER)+(sSOLIDSURF))/1000)) as oPRICE FROM s3ORDERPRICE INNER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO=s3ORDERS.SYSID INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID=s3ORDERINFO.sORDERID INNER JOIN s3CUSTOMER on s3ORDERS.CUSTID = s3CUSTOMER.SYSID WHERE (" & myDateSelect & " >= (SELECT pPeriodStart from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND (" & myDateSelect & " <= (SELECT pPeriodEnd from s3ACCOUNTPERIOD2 WHERE pPERIODNO=s3ACCOUNTPERIODS.pPERIODNO and pYEAR='" & myPriorYear & "')) AND s3CUSTOMER.TYPE=" & Val(myLVI.SubItems(0).Text) & ") AS PRICE" & Trim(Str(ii)) & "L"
                mySQL = mySQL & mySQLL
            End If
            ii = ii + 1
        Next
        mySQL = mySQL & " FROM s3ACCOUNTPERIODS WHERE s3ACCOUNTPERIODS.pYEAR='" & Replace(myYear, "'", "''") & "' ORDER BY pPERIODno"
        getSQLCust = mySQL
    End Function
    ''' <summary>
    ''' Rebuilds the chart from scratch. It clears every series, sets the y-axis title and 3D style,
    ''' picks a query builder from the view and units boxes, and fills a DataSet from the result. It
    ''' then adds series whose ValueMembersY name the builder's columns and binds them all at once
    ''' with DataBind. It is only called from frmStart and the refresh button, so option changes
    ''' show only after a refresh.
    ''' </summary>
    Private Sub PopChart()
        Dim ii As Integer
        Cursor.Current = Cursors.WaitCursor
        Chart1.Series.Clear()
        Chart1.ChartAreas(0).AxisY.Title = ""
        ' These seven lines cover each non-empty combination of the orders, value and units boxes.
        ' With none ticked, the title stays blank and no series are added, so the chart is empty.
        If Me.cbOrders.Checked And Not Me.cbValue.Checked And Not Me.cbUnits.Checked Then Chart1.ChartAreas(0).AxisY.Title = Chart1.ChartAreas(0).AxisY.Title & "Number of Orders"
        If Not Me.cbOrders.Checked And Me.cbValue.Checked And Not Me.cbUnits.Checked Then Chart1.ChartAreas(0).AxisY.Title = Chart1.ChartAreas(0).AxisY.Title & "Value of Orders (£k)"
        If Me.cbOrders.Checked And Me.cbValue.Checked And Not Me.cbUnits.Checked Then Chart1.ChartAreas(0).AxisY.Title = Chart1.ChartAreas(0).AxisY.Title & "Number of Orders / Value of Orders (£k)"
        If Me.cbOrders.Checked And Not Me.cbValue.Checked And Me.cbUnits.Checked Then Chart1.ChartAreas(0).AxisY.Title = Chart1.ChartAreas(0).AxisY.Title & "Number of Orders / Number of Units"
        If Not Me.cbOrders.Checked And Me.cbValue.Checked And Me.cbUnits.Checked Then Chart1.ChartAreas(0).AxisY.Title = Chart1.ChartAreas(0).AxisY.Title & "Value of Orders (£k) / Number of Units"
        If Me.cbOrders.Checked And Me.cbValue.Checked And Me.cbUnits.Checked Then Chart1.ChartAreas(0).AxisY.Title = Chart1.ChartAreas(0).AxisY.Title & "Number of Orders / Value of Orders (£k) / Number of Units"
        If Not Me.cbOrders.Checked And Not Me.cbValue.Checked And Me.cbUnits.Checked Then Chart1.ChartAreas(0).AxisY.Title = Chart1.ChartAreas(0).AxisY.Title & "Number of Units"
        ' Both branches set the same axis margins and zero start; only the 3D branch also turns on
        ' the y major grid. The 3D rotation comes from the two scroll bars.
        If Me.cb3d.Checked Then
            Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            Chart1.ChartAreas(0).AxisY.Margin = True
            Chart1.ChartAreas(0).AxisX.Margin = False
            Chart1.ChartAreas(0).AxisY.StartFromZero = True
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True
        Else
            Chart1.ChartAreas(0).Area3DStyle.Enable3D = False
            Chart1.ChartAreas(0).AxisY.Margin = True
            Chart1.ChartAreas(0).AxisX.Margin = False
            Chart1.ChartAreas(0).AxisY.StartFromZero = True
        End If
        Dim mySQL As String = ""
        ' Units series need a builder that emits UNITS columns, so the units box picks the "2"
        ' builders. The view picks how checked items are filtered, which must match what
        ' rbSales_Click last loaded into the list.
        If Me.rbSales.Checked Then
            If Not Me.cbUnits.Checked Then
                mySQL = getSQL(myOutText, cbYear.Text)
            Else
                mySQL = getSQL2(myOutText, cbYear.Text)
            End If
        Else
            If Not Me.cbUnits.Checked Then
                mySQL = getSQLCust(myOutText, cbYear.Text)
            Else
                mySQL = getSQLcust2(myOutText, cbYear.Text)
            End If
        End If
        ' The ADO recordset is only a carrier: its rows are copied into the DataSet below, and the
        ' chart and grid bind to that copy.
        Dim myRS As New Recordset
        Dim myDA As OleDbDataAdapter
        Dim myDS As DataSet
        Dim myDT As DataTable
        Try
            ' Any failure from here on, including MoveFirst on a result with no period rows for
            ' the chosen year, lands in the Catch. The chart then stays blank and an error message
            ' is shown.
            myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockBatchOptimistic, CommandTypeEnum.adCmdText)
            myRS.MoveFirst()
            myDA = New OleDbDataAdapter
            ' ii is still 0 here, so the DataSet is named "ORDERCHART 0", keeping the space Str
            ' adds. The table is named "ORDERINTAKE0", and the grid below must use that same name
            ' as its DataMember.
            myDS = New DataSet("ORDERCHART" & Str(ii))
            ' This Fill overload copies the ADO recordset's rows and columns into a new table of
            ' that name inside the DataSet.
            myDA.Fill(myDS, myRS, "ORDERINTAKE" & Trim(Str(ii)))
            myDT = New DataTable
            Chart1.DataSource = myDS
            ' The grid shows the same table the chart reads; its panel is only expanded when the
            ' data box is ticked.
            If Me.cbData.Checked Then
                Me.dgvData.DataSource = myDS
                Me.dgvData.DataMember = "ORDERINTAKE" & Trim(Str(ii))
                Me.SplitContainer2.Panel2Collapsed = False
            Else
                Me.SplitContainer2.Panel2Collapsed = True
            End If
            ' iii is the index of the next series to add. It grows by one for every series added,
            ' whatever the item or measure, so Series(iii) addresses the series just added.
            Dim iii As Integer = 0
            If Me.cbAll.Checked Then
                ' Runs Count+1 times: pass 0 binds the suffix-0 all-items columns and passes 1 to
                ' Count bind each checked item. Example: two items checked, orders and value
                ' ticked, no prior year gives six series. In order they are all-orders, all-value,
                ' item 1 orders, item 1 value, item 2 orders and item 2 value.
                For ii = 0 To Me.lvSalesOutlets.CheckedItems.Count
                    If Me.cbUnits.Checked Then
                        ' A new series is first named by its index and renamed further down once
                        ' its legend text is known.
                        Chart1.Series.Add(Trim(Str(iii)))
                        Chart1.Series(iii).ShowInLegend = True
                        If Me.cbUniLab.Checked Then
                            Chart1.Series(iii).ShowLabelAsValue = True
                        End If
                        Chart1.Series(iii).LabelBackColor = Color.Honeydew
                        Chart1.Series(iii).LabelBorderColor = Color.Black
                        Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                        ' The Y column name must exactly match an alias from getSQL2 or
                        ' getSQLcust2, for example UNITS0 on pass 0 or UNITS2 for the second
                        ' checked item.
                        Chart1.Series(iii).ValueMembersY = "UNITS" & Trim(Str(ii))
                        ' Any chart-type text other than these four leaves the series at the chart
                        ' control's default type.
                        Select Case Me.cbType.Text
                            Case Is = "Line"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                            Case Is = "Pie"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                            Case Is = "Bar"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                            Case Is = "Spline"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                        End Select
                        ' On pass 0 the series is the all-items one. Later passes take the checked
                        ' item one before ii, whose second column holds the outlet name or
                        ' customer-type description.
                        If Me.lvSalesOutlets.CheckedItems.Count > 0 And ii > 0 Then
                            Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii - 1).SubItems(1).Text & " Units"
                        Else
                            Chart1.Series(iii).Name = "All Outlets Units"
                        End If
                        iii = iii + 1
                        ' A prior-year series is always added straight after its current-year
                        ' twin, so the legend pairs them.
                        If Me.cbPrevYear.Checked Then
                            Chart1.Series.Add(Trim(Str(iii)))
                            Chart1.Series(iii).ShowInLegend = True
                            If Me.cbUniLab.Checked Then
                                Chart1.Series(iii).ShowLabelAsValue = True
                            End If
                            Chart1.Series(iii).LabelBackColor = Color.Honeydew
                            Chart1.Series(iii).LabelBorderColor = Color.Black
                            Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                            ' The L suffix picks the prior-year column, which only exists when the
                            ' builder also saw the prior-year box ticked.
                            Chart1.Series(iii).ValueMembersY = "UNITS" & Trim(Str(ii)) & "L"
                            Select Case Me.cbType.Text
                                Case Is = "Line"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                                Case Is = "Pie"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                                Case Is = "Bar"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                                Case Is = "Spline"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                            End Select
                            If Me.lvSalesOutlets.CheckedItems.Count > 0 And ii > 0 Then
                                Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii - 1).SubItems(1).Text & " Units (prev year)"
                            Else
                                Chart1.Series(iii).Name = "All Outlets Units (prev year)"
                            End If
                            iii = iii + 1
                        End If
                    End If
                    ' Order-count series use the ORDERS columns, which all four builders produce.
                    If Me.cbOrders.Checked Then
                        Chart1.Series.Add(Trim(Str(iii)))
                        Chart1.Series(iii).ShowInLegend = True
                        If Me.cbOrdLab.Checked Then
                            Chart1.Series(iii).ShowLabelAsValue = True
                        End If
                        Chart1.Series(iii).LabelBackColor = Color.Honeydew
                        Chart1.Series(iii).LabelBorderColor = Color.Black
                        Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                        ' For example, ORDERS0 on pass 0 and ORDERS1 for the first checked item.
                        Chart1.Series(iii).ValueMembersY = "ORDERS" & Trim(Str(ii))
                        Select Case Me.cbType.Text
                            Case Is = "Line"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                            Case Is = "Pie"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                            Case Is = "Bar"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                            Case Is = "Spline"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                        End Select
                        If Me.lvSalesOutlets.CheckedItems.Count > 0 And ii > 0 Then
                            Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii - 1).SubItems(1).Text & " Orders"
                        Else
                            Chart1.Series(iii).Name = "All Outlets Orders"
                        End If
                        iii = iii + 1
                        ' Prior-year count for the same pass, read from the L column the builder
                        ' added under the same box.
                        If Me.cbPrevYear.Checked Then
                            Chart1.Series.Add(Trim(Str(iii)))
                            Chart1.Series(iii).ShowInLegend = True
                            If Me.cbOrdLab.Checked Then
                                Chart1.Series(iii).ShowLabelAsValue = True
                            End If
                            Chart1.Series(iii).LabelBackColor = Color.Honeydew
                            Chart1.Series(iii).LabelBorderColor = Color.Black
                            Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                            Chart1.Series(iii).ValueMembersY = "ORDERS" & Trim(Str(ii)) & "L"
                            Select Case Me.cbType.Text
                                Case Is = "Line"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                                Case Is = "Pie"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                                Case Is = "Bar"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                                Case Is = "Spline"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                            End Select
                            If Me.lvSalesOutlets.CheckedItems.Count > 0 And ii > 0 Then
                                Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii - 1).SubItems(1).Text & " Orders (prev year)"
                            Else
                                Chart1.Series(iii).Name = "All Outlets Orders (prev year)"
                            End If
                            iii = iii + 1
                        End If
                    End If
                    ' Value series read PRICE columns, which are already in thousands from the
                    ' division by 1000 in the builders.
                    If Me.cbValue.Checked Then
                        Chart1.Series.Add(Trim(Str(iii)))
                        Chart1.Series(iii).ShowInLegend = True
                        If Me.cbValLab.Checked Then
                            Chart1.Series(iii).ShowLabelAsValue = True
                        End If
                        ' Value labels use a white background, while units and orders labels use
                        ' honeydew.
                        Chart1.Series(iii).LabelBackColor = System.Drawing.Color.White()
                        Chart1.Series(iii).LabelBorderColor = Color.Black
                        Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                        Chart1.Series(iii).ValueMembersY = "PRICE" & Trim(Str(ii))
                        Select Case Me.cbType.Text
                            Case Is = "Line"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                            Case Is = "Pie"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                            Case Is = "Bar"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                            Case Is = "Spline"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                        End Select
                        ' Item value series are labelled with the item name and "(£K)" only; the
                        ' all-items one is "All Outlets Value".
                        If Me.lvSalesOutlets.CheckedItems.Count > 0 And ii > 0 Then
                            Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii - 1).SubItems(1).Text & " (£K)"
                        Else
                            Chart1.Series(iii).Name = "All Outlets Value"
                        End If
                        iii = iii + 1
                        ' Prior-year value for the same pass, named with "(prev year)" so it
                        ' stands apart in the legend.
                        If Me.cbPrevYear.Checked Then
                            Chart1.Series.Add(Trim(Str(iii)))
                            Chart1.Series(iii).ShowInLegend = True
                            If Me.cbValLab.Checked Then
                                Chart1.Series(iii).ShowLabelAsValue = True
                            End If
                            Chart1.Series(iii).LabelBackColor = System.Drawing.Color.White()
                            Chart1.Series(iii).LabelBorderColor = Color.Black
                            Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                            Chart1.Series(iii).ValueMembersY = "PRICE" & Trim(Str(ii)) & "L"
                            Select Case Me.cbType.Text
                                Case Is = "Line"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                                Case Is = "Pie"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                                Case Is = "Bar"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                                Case Is = "Spline"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                            End Select
                            If Me.lvSalesOutlets.CheckedItems.Count > 0 And ii > 0 Then
                                Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii - 1).SubItems(1).Text & " (£K) (prev year)"
                            Else
                                Chart1.Series(iii).Name = "All Outlets Value (prev year)"
                            End If
                            iii = iii + 1
                        End If
                    End If
                Next
            Else
                ' Without the all-items columns, the loop covers only the checked items, and
                ' suffixes are ii+1 because the builders numbered items from 1. With nothing
                ' checked, no series are added and the chart stays blank.
                For ii = 0 To Me.lvSalesOutlets.CheckedItems.Count - 1
                    If Me.cbUnits.Checked Then
                        Chart1.Series.Add(Trim(Str(iii)))
                        Chart1.Series(iii).ShowInLegend = True
                        Chart1.Series(iii).LabelBackColor = Color.Honeydew
                        Chart1.Series(iii).LabelBorderColor = Color.Black
                        If Me.cbUniLab.Checked Then
                            Chart1.Series(iii).ShowLabelAsValue = True
                        End If
                        Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                        ' For the first checked item (ii = 0) this reads UNITS1.
                        Chart1.Series(iii).ValueMembersY = "UNITS" & Trim(Str(ii + 1))
                        Select Case Me.cbType.Text
                            Case Is = "Line"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                            Case Is = "Pie"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                            Case Is = "Bar"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                            Case Is = "Spline"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                        End Select
                        ' The legend text comes straight from the checked item; no "All Outlets"
                        ' case exists in this branch.
                        Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii).SubItems(1).Text & " Units"
                        iii = iii + 1
                        ' The prior-year units series sits right after its current-year twin,
                        ' reading the UNITS column with the L suffix.
                        If Me.cbPrevYear.Checked Then
                            Chart1.Series.Add(Trim(Str(iii)))
                            Chart1.Series(iii).ShowInLegend = True
                            Chart1.Series(iii).LabelBackColor = Color.Honeydew
                            Chart1.Series(iii).LabelBorderColor = Color.Black
                            If Me.cbUniLab.Checked Then
                                Chart1.Series(iii).ShowLabelAsValue = True
                            End If
                            Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                            Chart1.Series(iii).ValueMembersY = "UNITS" & Trim(Str(ii + 1)) & "L"
                            Select Case Me.cbType.Text
                                Case Is = "Line"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                                Case Is = "Pie"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                                Case Is = "Bar"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                                Case Is = "Spline"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                            End Select
                            Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii).SubItems(1).Text & " Units (prev year)"
                            iii = iii + 1
                        End If
                    End If
                    ' Order counts per checked item read ORDERSn, with n one more than ii.
                    If Me.cbOrders.Checked Then
                        Chart1.Series.Add(Trim(Str(iii)))
                        Chart1.Series(iii).ShowInLegend = True
                        Chart1.Series(iii).LabelBackColor = Color.Honeydew
                        Chart1.Series(iii).LabelBorderColor = Color.Black
                        If Me.cbOrdLab.Checked Then
                            Chart1.Series(iii).ShowLabelAsValue = True
                        End If
                        Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                        Chart1.Series(iii).ValueMembersY = "ORDERS" & Trim(Str(ii + 1))
                        Select Case Me.cbType.Text
                            Case Is = "Line"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                            Case Is = "Pie"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                            Case Is = "Bar"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                            Case Is = "Spline"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                        End Select
                        Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii).SubItems(1).Text & " Orders"
                        iii = iii + 1
                        ' The prior-year count reads ORDERSnL, present only when the builder saw
                        ' the same prior-year box.
                        If Me.cbPrevYear.Checked Then
                            Chart1.Series.Add(Trim(Str(iii)))
                            Chart1.Series(iii).ShowInLegend = True
                            Chart1.Series(iii).LabelBackColor = Color.Honeydew
                            Chart1.Series(iii).LabelBorderColor = Color.Black
                            If Me.cbOrdLab.Checked Then
                                Chart1.Series(iii).ShowLabelAsValue = True
                            End If
                            Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                            Chart1.Series(iii).ValueMembersY = "ORDERS" & Trim(Str(ii + 1)) & "L"
                            Select Case Me.cbType.Text
                                Case Is = "Line"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                                Case Is = "Pie"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                                Case Is = "Bar"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                                Case Is = "Spline"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                            End Select
                            Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii).SubItems(1).Text & " Orders (prev year)"
                            iii = iii + 1
                        End If
                    End If
                    ' Values per checked item read PRICEn, in thousands.
                    If Me.cbValue.Checked Then
                        Chart1.Series.Add(Trim(Str(iii)))
                        Chart1.Series(iii).ShowInLegend = True
                        If Me.cbValLab.Checked Then
                            Chart1.Series(iii).ShowLabelAsValue = True
                        End If
                        Chart1.Series(iii).LabelBackColor = System.Drawing.Color.White()
                        Chart1.Series(iii).LabelBorderColor = Color.Black
                        Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                        Chart1.Series(iii).ValueMembersY = "PRICE" & Trim(Str(ii + 1))
                        Select Case Me.cbType.Text
                            Case Is = "Line"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                            Case Is = "Pie"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                            Case Is = "Bar"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                            Case Is = "Spline"
                                Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                        End Select
                        Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii).SubItems(1).Text & " (£K)"
                        iii = iii + 1
                        ' The prior-year value reads PRICEnL.
                        If Me.cbPrevYear.Checked Then
                            Chart1.Series.Add(Trim(Str(iii)))
                            Chart1.Series(iii).ShowInLegend = True
                            If Me.cbValLab.Checked Then
                                Chart1.Series(iii).ShowLabelAsValue = True
                            End If
                            Chart1.Series(iii).LabelBackColor = System.Drawing.Color.White()
                            Chart1.Series(iii).LabelBorderColor = Color.Black
                            Chart1.Series(iii).ValueMemberX = "pPERIODNO"
                            Chart1.Series(iii).ValueMembersY = "PRICE" & Trim(Str(ii + 1)) & "L"
                            Select Case Me.cbType.Text
                                Case Is = "Line"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Line
                                Case Is = "Pie"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Pie
                                Case Is = "Bar"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Bar
                                Case Is = "Spline"
                                    Chart1.Series(iii).Type = Dundas.Charting.WinControl.SeriesChartType.Spline
                            End Select
                            Chart1.Series(iii).Name = Me.lvSalesOutlets.CheckedItems(ii).SubItems(1).Text & " (£K) (prev year)"
                            iii = iii + 1
                        End If
                    End If
                Next
            End If
            ' The legend box only changes whether the legend is shown; series names are set either
            ' way.
            If Me.cbLeg.Checked Then
                Chart1.Legends(0).Enabled = True
            Else
                Chart1.Legends(0).Enabled = False
            End If
            ' Binding is done once, after every series has its X and Y members, and reads the
            ' DataSource set earlier. A Y member naming a column the table lacks makes this call
            ' fail.
            Chart1.DataBind()
        Catch ex As Exception
            ' Any failure, including an empty result or a missing column, ends up here. Series
            ' added before the failure stay in the chart but are never bound.
            cMsgBoxOK("OK", "An error occured populating the Chart", "ERROR", True, True)
        End Try
        ' This sits outside the Try, so the wait cursor is reset on both the success and the error
        ' path.
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Refills the checked list with customer types sorted by description. The item text is SYSID,
    ''' which the customer-type builders pass through Val; the second column is the description used
    ''' in series names. Clearing the list also drops every existing check.
    ''' </summary>
    Private Sub GetCustTypes()
        Me.lvSalesOutlets.Items.Clear()
        Dim mySQL As String = "SELECT * FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION"
        Dim myRS As New Recordset
        myRS.ActiveConnection = Me.myDad.myConnection
        ' The open call sits before the Try, so a failing query here is not caught by the message
        ' below.
        myRS.Open(mySQL)
        Try
            ' MoveFirst on an empty table raises, which shows the error message and leaves the
            ' list empty.
            myRS.MoveFirst()
            While Not myRS.EOF
                Dim myLVI As New ListViewItem(myRS.Fields("SYSID").Value.ToString)
                myLVI.SubItems.Add(myRS.Fields("DESCRIPTION").Value.ToString)
                Me.lvSalesOutlets.Items.Add(myLVI)
                myRS.MoveNext()
            End While
        Catch ex As Exception
            cMsgBoxOK("OK", "An error occured populating the Customer Types", "ERROR", True, True)
        End Try
        ' Reached after both the loop and the Catch, so the recordset is closed either way.
        myRS.Close()
    End Sub
    ''' <summary>
    ''' Same as GetCustTypes but lists sales outlets sorted by NAME. The SYSID in the first column
    ''' is what the outlet builders compare with s3ORDERS.SALESOUTLET.
    ''' </summary>
    Private Sub GetOutlets()
        Me.lvSalesOutlets.Items.Clear()
        Dim mySQL As String = "SELECT * FROM s3SALESOUTLETS ORDER BY NAME"
        Dim myRS As New Recordset
        myRS.ActiveConnection = Me.myDad.myConnection
        myRS.Open(mySQL)
        Try
            myRS.MoveFirst()
            While Not myRS.EOF
                Dim myLVI As New ListViewItem(myRS.Fields("SYSID").Value.ToString)
                myLVI.SubItems.Add(myRS.Fields("NAME").Value.ToString)
                Me.lvSalesOutlets.Items.Add(myLVI)
                myRS.MoveNext()
            End While
        Catch ex As Exception
            ' The message reports the failure and the list keeps whatever rows were added before
            ' it.
            cMsgBoxOK("OK", "An error occured populating the Sales Outlets", "ERROR", True, True)
        End Try
        myRS.Close()
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing the parent's flag does not stop the
    ''' screen record from being removed.
    ''' </summary>
    Private Sub frmSalesAnalysis_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            Me.myMum.bSalesAna = False
        Catch ex As Exception
        End Try
        Try
            ' The form's Tag identifies the screen entry being removed.
            DelUserScreen(Me.Tag, Me.myDad, 0)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on Load and applies the shared skin; frmGen_Load handles the same event.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Public entry point that prepares and draws the form; the order of steps matters.
    ''' </summary>
    Public Sub frmStart()
        Me.GetOutlets()
        ' This has to come before getYears, because getYears preselects the year found here.
        Call CalcPeriodNo()
        Me.getYears()
        ' Sets the type box to its first entry so PopChart has a chart type text to match.
        Me.cbType.Text = Me.cbType.Items(0).ToString
        ' The list was just reloaded, so nothing is checked yet. The first chart shows only the
        ' all-items series, and only if that box is ticked.
        Me.PopChart()
    End Sub
    ''' <summary>
    ''' Scans all accounting periods to find the one containing today, then scans again for period 1
    ''' of that period's year. The results go into the period fields, with rows lacking a start date
    ''' skipped in both passes.
    ''' </summary>
    Private Sub CalcPeriodNo()
        Dim mySQL As String
        Dim myRS As New Recordset
        Dim ii As Integer
        Dim todayDate As Date
        ' Dropping the time of day keeps today inside a period that ends today.
        todayDate = Now.Date
        mySQL = "SELECT * FROM s3ACCOUNTPERIODS"
        ' A keyset cursor is used so RecordCount reports the real row count; the loops below rely
        ' on it to know how many rows to step through.
        myRS.Open(mySQL, Me.myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If myRS.RecordCount > 0 Then
            ' No early exit: if several periods contain today, the last one read wins.
            For ii = 1 To myRS.RecordCount
                If Not IsDBNull(myRS.Fields("pPERIODSTART").Value) Then
                    ' Both bounds are inclusive, so a period that starts or ends today matches.
                    If todayDate >= myRS.Fields("pPERIODSTART").Value And todayDate <= myRS.Fields("pPERIODEND").Value Then
                        myCurrentPeriod = myRS.Fields("pPERIODNO").Value
                        myPeriodStartDate = myRS.Fields("pPERIODSTART").Value()
                        myPeriodEndDate = myRS.Fields("pPERIODEND").Value()
                        myPeriodYear = myRS.Fields("pYEAR").Value
                    End If
                End If
                myRS.MoveNext()
            Next ii
            ' Rewinds for the second pass, which needs the year found by the first.
            myRS.MoveFirst()
            For ii = 1 To myRS.RecordCount
                If Not IsDBNull(myRS.Fields("pPERIODSTART").Value) Then
                    ' Period 1 of the current year. If no period matched today, myPeriodYear is
                    ' still unset and nothing is found here.
                    If myRS.Fields("pYEAR").Value = myPeriodYear And myRS.Fields("pPERIODNO").Value = 1 Then
                        myPeriodOneStartDate = myRS.Fields("pPERIODSTART").Value
                    End If
                End If
                myRS.MoveNext()
            Next
        End If
        myRS.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Command As New OleDbCommand
        Command.Connection = Me.myDad.myOleConnection
        Dim ordno As Long = 29807933
        Dim ORDDATE As New Date(632401344000000000)
        Dim rnd As New Random
        Dim ii As Integer = 0
        Try
            For ii = 0 To 10000
                ordno = ordno + 1
                Dim xx As Date = ORDDATE.AddDays(rnd.Next(500))
                Command.CommandText = "UPDATE s3ORDERS SET ORDDATE='" & Format(xx, "MM/dd/yyyy").ToString & "' WHERE SYSID=" & ordno.ToString
                Command.ExecuteScalar()
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The only redraw after frmStart: ticking option boxes or picking a year does not change the
    ''' chart until this is clicked.
    ''' </summary>
    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        Call PopChart()
    End Sub
    Private Sub cbAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUniLab.Click, cbUnits.Click, cbLeg.Click, cbOrdLab.Click, cbValLab.Click, cbAll.Click, cb3d.Click, cbValue.Click, cbOrders.Click, cbData.Click
    End Sub
    Private Sub rbIntake_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIntake.Click, RadioButton2.Click, cbYear.Click
    End Sub
    ''' <summary>
    ''' Rotates the 3D view live from the scroll bar without requerying; this is only visible while
    ''' the 3D style is enabled.
    ''' </summary>
    Private Sub yXs_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles yXs.Scroll
        Chart1.ChartAreas(0).Area3DStyle.YAngle = yXs.Value
    End Sub
    ''' <summary>
    ''' Sets the other rotation angle from its own scroll bar in the same way.
    ''' </summary>
    Private Sub Xxs_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Xxs.Scroll
        Chart1.ChartAreas(0).Area3DStyle.XAngle = Xxs.Value
    End Sub
    ''' <summary>
    ''' Fills the year box with each distinct accounting year in ascending order, then preselects
    ''' the current year. Any error is swallowed and leaves the box with whatever was added.
    ''' </summary>
    Private Sub getYears()
        Dim mySQL As String
        mySQL = "SELECT DISTINCT pYEAR from s3ACCOUNTPERIODS order by pYEAR"
        Dim myRS As New Recordset
        myRS.ActiveConnection = Me.myDad.myConnection
        Try
            cbYear.Items.Clear()
            myRS.Open(mySQL)
            myRS.MoveFirst()
            While Not myRS.EOF
                cbYear.Items.Add(myRS.Fields("pYear").Value.ToString)
                myRS.MoveNext()
            End While
            ' Uses the year CalcPeriodNo found, so that must have run first.
            cbYear.Text = myPeriodYear
        Catch ex As Exception
        Finally
            ' Closes only if open, because the open call itself may have been the step that
            ' failed.
            If myRS.State <> ObjectStateEnum.adStateClosed Then myRS.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the years lazily, only when the box is still empty, for example after an earlier load
    ''' failed.
    ''' </summary>
    Private Sub cbYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbYear.Click
        If Me.cbYear.Items.Count < 1 Then
            Call Me.getYears()
        End If
    End Sub
    ''' <summary>
    ''' Shared by both view radio buttons. It reloads the list for the chosen view and sets the
    ''' label used in titles and the column header. Checks are lost on reload and the chart is not
    ''' redrawn until refresh.
    ''' </summary>
    Private Sub rbSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSales.Click, rbType.Click
        If Me.rbSales.Checked Then
            myOutText = "Sales Outlets"
            Me.GetOutlets()
        Else
            myOutText = "Customer Types"
            Me.GetCustTypes()
        End If
        Me.ColumnHeader1.Text = myOutText
    End Sub
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        Me.Chart1.Printing.Print(True)
    End Sub
    ''' <summary>
    ''' Header text is included so pasted data keeps its column names. GetClipboardContent returns
    ''' Nothing when no cells are selected, and the clipboard is then left untouched.
    ''' </summary>
    Private Sub CopyToClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClip.Click
        Me.dgvData.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Dim myContent As DataObject = Me.dgvData.GetClipboardContent()
        If myContent IsNot Nothing Then Clipboard.SetDataObject(myContent)
    End Sub
    ''' <summary>
    ''' Hover handler attached to every control. It uses the sender's text as the help caption,
    ''' falling back to "Help" when the control has no text property or its text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim s As String
        Try
            ' sender is typed Object, so this is a late-bound property read that raises if the
            ' control has no such member.
            s = sender.text
        Catch
            s = "Help"
        End Try
        If s = "" Then
            s = "Help"
        End If
        ' The help entry is keyed by this form's name and the hovered control's name.
        ShowHelp(Me.Name, sender.Name, Me.myDad, s, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, handling a control's children before the control itself,
    ''' and attaches DoHelp to MouseHover on every control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            Try
                ' Each attach is wrapped on its own so one failure does not stop the walk. Running
                ' the walk twice would attach DoHelp twice.
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Runs once on Load, after the designer has created all controls, so every nested control gets
    ''' the hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub
End Class
