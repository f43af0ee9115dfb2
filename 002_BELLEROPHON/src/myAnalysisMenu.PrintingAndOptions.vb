' Builds the SQL text for a sales summary by customer type and handles the report form's
' selectors, printing and hover help. Changes to the period, year, week and report-type controls
' call UpdateViews, and the period selectors skip that call while gbupdate is True. Printing is a
' two-step path. btPrint_Click copies the on-screen pixels of pMain into m_PrintBitmap, then
' prints a landscape PrintDocument whose PrintPage handler draws that bitmap. Both objects persist
' between prints and are disposed before being replaced. On load the form is skinned, and every
' nested control gets a MouseHover handler that opens help.
Imports System.Runtime.InteropServices
Partial Public Class myAnalysisMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one row per s3CUSTOMERTYPES entry whose CODE appears in typeM, so typeM must already
    ''' be text that is valid inside IN(...), such as a comma-separated list. Every column is a
    ''' correlated subquery tied to the outer row through s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID.
    ''' Every subquery keeps only orders with sLEVEL5 equal to myCodesOUTGOING, sLEVEL2 different
    ''' from myCodesPHONE, and ORDSTATUS above cnstPREORDER. myDateType is spliced in as a column
    ''' expression, and the quoted date bounds are inclusive at both ends.
    ''' </summary>
    Private Function GetSQLCommMan(ByVal typeM As String, ByVal myDateType As String, ByVal dFrom As String, ByVal dTo As String, ByVal dFromLY As String, ByVal dToLY As String) As String
        Dim myCodesPHONE As String = "27379332"
        Dim myCodesOUTGOING As String = "27377439"
        Dim comStr As String = ""
        ' FURN adds sFURN, sTILE and sFLOOR per price row, with ISNULL turning a missing part into
        ' 0. For example, 100, NULL and 20 give 120 instead of NULL. A type with no matching
        ' orders still gets NULL, because SUM over zero rows is NULL.
        comStr = "SELECT DESCRIPTION as NAME, " & _
            "(SELECT CONVERT(decimal(12, 2), SUM(ISNULL(s3ORDERPRICE.sFURN,0)+ISNULL(s3ORDERPRICE.sTILE,0) + ISNULL(s3ORDERPRICE.sFLOOR,0))) AS oPRICE FROM" & _
            " s3ORDERPRICE INNER JOIN  s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID " & _
                        "INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID=s3CUSTOMER.SYSID " & _
                        "INNER JOIN  " & _
                         " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE" & _
                         " ((s3ORDERTYPE.sLEVEL5=" & myCodesOUTGOING & ") AND s3ORDERTYPE.sLEVEL2 <> " & myCodesPHONE & ") AND " & _
                         " (" & myDateType & " >= '" & dFrom & "') AND (" & myDateType & " <= '" & dTo & "') AND   (s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID) AND s3ORDERS.ORDSTATUS>" & cnstPREORDER & ") AS FURN, "
        ' APPL sums sAPPL plus sAPPLEXVAT. OTHER sums the fitting, carriage, load and cover
        ' components. UNITS counts detail quantities only for stock type codes '12' and '1'. TOTLY
        ' and UNITSLY repeat the value and unit logic over dFromLY..dToLY. TOTLY covers FURN,
        ' APPL, TILE, FLOOR and SOLIDSURF but none of the OTHER components, so it is not
        ' FURN+APPL+OTHER+SOLIDSURF. The rows are ordered by FURN descending, and SQL Server puts
        ' NULL totals last.
        comStr = comStr & _
            "(SELECT CONVERT(decimal(12, 2), SUM(ISNULL(s3ORDERPRICE.sAPPL,0) + ISNULL(s3ORDERPRICE.sAPPLEXVAT,0))) AS oPRICE FROM" & _
             " s3ORDERPRICE INNER JOIN  s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID " & _
                        "INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID=s3CUSTOMER.SYSID " & _
                         "INNER JOIN  " & _
                         " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE" & _
                         " ((s3ORDERTYPE.sLEVEL5=" & myCodesOUTGOING & ") AND s3ORDERTYPE.sLEVEL2 <> " & myCodesPHONE & ") AND " & _
                         " (" & myDateType & " >= '" & dFrom & "') AND (" & myDateType & " <= '" & dTo & "') AND   (s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID) AND s3ORDERS.ORDSTATUS>" & cnstPREORDER & ") AS APPL, " & _
             "(SELECT CONVERT(decimal(12, 2),   SUM(ISNULL(s3ORDERPRICE.sFITT,0) + ISNULL(s3ORDERPRICE.sENV,0) + ISNULL(s3ORDERPRICE.sTILEFIT,0) + ISNULL(s3ORDERPRICE.sFLOORFIT,0) + ISNULL(s3ORDERPRICE.sPARTP,0) + ISNULL(s3ORDERPRICE.sCARR,0) + ISNULL(s3ORDERPRICE.sLOAD,0) + ISNULL(s3ORDERPRICE.sCOVER,0) )) AS oPRICE FROM" & _
              " s3ORDERPRICE INNER JOIN  s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID " & _
                         "INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID=s3CUSTOMER.SYSID " & _
                         "INNER JOIN  " & _
                          " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE" & _
                          " ((s3ORDERTYPE.sLEVEL5=" & myCodesOUTGOING & ") AND s3ORDERTYPE.sLEVEL2 <> " & myCodesPHONE & ") AND " & _
                         " (" & myDateType & " >= '" & dFrom & "') AND (" & myDateType & " <= '" & dTo & "') AND   (s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID) AND s3ORDERS.ORDSTATUS>" & cnstPREORDER & ") AS OTHER, " & _
              "(SELECT CONVERT(decimal(12, 2),   SUM(ISNULL(s3ORDERPRICE.sSOLIDSURF,0) )) AS oPRICE FROM" & _
               " s3ORDERPRICE INNER JOIN  s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID " & _
                          "INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID=s3CUSTOMER.SYSID " & _
                          "INNER JOIN  " & _
                           " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE" & _
                           " ((s3ORDERTYPE.sLEVEL5=" & myCodesOUTGOING & ") AND s3ORDERTYPE.sLEVEL2 <> " & myCodesPHONE & ") AND " & _
                         " (" & myDateType & " >= '" & dFrom & "') AND (" & myDateType & " <= '" & dTo & "') AND   (s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID) AND s3ORDERS.ORDSTATUS>" & cnstPREORDER & ") AS SOLIDSURF, " & _
              "(SELECT SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM s3ORDERS INNER JOIN " & _
                         " s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID=s3CUSTOMER.SYSID " & _
                         "INNER JOIN " & _
                         " s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                         " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                          " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE" & _
                          " ((s3ORDERTYPE.sLEVEL5=" & myCodesOUTGOING & ") AND s3ORDERTYPE.sLEVEL2 <> " & myCodesPHONE & ") AND " & _
                          "((s3STOCKTYPES.sTYPECODE = '12') OR (s3STOCKTYPES.sTYPECODE = '1')) AND (" & myDateType & " >= '" & dFrom & "') AND (" & myDateType & " <= '" & dTo & "') " & _
                          "  AND (s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID) AND s3ORDERS.ORDSTATUS>" & cnstPREORDER & ") AS UNITS, " & _
              "(SELECT CONVERT(decimal(12, 2),   SUM(ISNULL(s3ORDERPRICE.sFURN,0) + ISNULL(s3ORDERPRICE.sAPPL,0) + ISNULL(s3ORDERPRICE.sTILE,0) + ISNULL(s3ORDERPRICE.sFLOOR,0) + ISNULL(s3ORDERPRICE.sSOLIDSURF,0))) AS oPRICE FROM" & _
               " s3ORDERPRICE INNER JOIN  s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID " & _
                          "INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID=s3CUSTOMER.SYSID " & _
                          "INNER JOIN  " & _
                           " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE" & _
                           " ((s3ORDERTYPE.sLEVEL5=" & myCodesOUTGOING & ") AND s3ORDERTYPE.sLEVEL2 <> " & myCodesPHONE & ") AND " & _
                         " (" & myDateType & " >= '" & dFromLY & "') AND (" & myDateType & " <= '" & dToLY & "') AND   (s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID) AND s3ORDERS.ORDSTATUS>" & cnstPREORDER & ") AS TOTLY, " & _
              "(SELECT SUM(s3ORDERDETAIL.sQTY) AS Expr1 FROM s3ORDERS INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID=s3CUSTOMER.SYSID INNER JOIN  " & _
                         " s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN " & _
                         " s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                         " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                          " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID  INNER JOIN s3ORDERTYPE on s3ORDERS.SYSID=s3ORDERTYPE.sORDID WHERE" & _
                          " ((s3ORDERTYPE.sLEVEL5=" & myCodesOUTGOING & ") AND s3ORDERTYPE.sLEVEL2 <> " & myCodesPHONE & ") AND " & _
                          "((s3STOCKTYPES.sTYPECODE = '12') OR (s3STOCKTYPES.sTYPECODE = '1')) AND (" & myDateType & " >= '" & dFromLY & "') AND (" & myDateType & " <= '" & dToLY & "') " & _
                          "  AND (s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID) AND s3ORDERS.ORDSTATUS>" & cnstPREORDER & ") AS UNITSLY " & _
                        "        FROM s3CUSTOMERTYPES " & _
                        "WHERE CODE IN(" & typeM & ")" & _
                        "ORDER BY FURN DESC "
        Return comStr
    End Function
    ''' <summary>
    ''' Handles four selectors at once. UpdateViews is skipped while gbupdate is True, so code can
    ''' set several selectors without a refresh after each one.
    ''' </summary>
    Private Sub cbPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPeriodFrom.SelectedIndexChanged, cbYear.SelectedIndexChanged, cbPeriodTo.SelectedIndexChanged, cbWeekNos.SelectedIndexChanged
        If gbupdate = False Then
            UpdateViews()
        End If
    End Sub

    Private Sub myAnalysisMenu_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Clears the owner's bIntakeAna flag when the form goes away. Any exception, including
            ' a NullReferenceException if myMum is Nothing, is ignored so disposal always
            ' completes.
            myMum.bIntakeAna = False
        Catch ex As Exception

        End Try

    End Sub


    Private Sub myAnalysisMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        s3GBCode.Skin(Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub

    Private Sub cbWeekNo_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWeekNo.CheckStateChanged
        ' Unlike the period handler, this one refreshes even while gbupdate is True.
        UpdateViews()
    End Sub

    Private Sub cbWeekNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWeekNo.Click
    End Sub

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        ' Disposes the bitmap and document from any earlier print before creating new ones. The
        ' bitmap is still referenced by the PrintPage handler until the next print replaces it.
        If m_PrintBitmap IsNot Nothing Then m_PrintBitmap.Dispose()
        If m_PrintDocument IsNot Nothing Then m_PrintDocument.Dispose()
        m_PrintBitmap = GetFormImage()
        ' m_PrintDocument is declared with a Handles clause, so assigning a new instance
        ' automatically hooks m_PrintDocument_PrintPage to it.
        m_PrintDocument = New Printing.PrintDocument
        m_PrintDocument.DefaultPageSettings.Landscape = True

        ' Print raises PrintPage, which draws m_PrintBitmap, so the bitmap must be set before this
        ' call.
        m_PrintDocument.Print()
    End Sub
    ''' <summary>
    ''' Copies what is currently on screen inside pMain's client area, using BitBlt from the panel's
    ''' device context into a compatible bitmap. Anything overlapping the panel at that moment is
    ''' captured too. The caller owns the returned bitmap and must dispose it.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim _hDC As Graphics = pMain.CreateGraphics
        Dim _myImage As New Bitmap(pMain.ClientSize.Width, pMain.ClientSize.Height, _hDC)
        Dim _memDC As Graphics = Graphics.FromImage(_myImage)
        ' GetHdc locks each Graphics until ReleaseHdc, so both handles are released before either
        ' Graphics is disposed.
        Dim _dc1 As IntPtr = _memDC.GetHdc
        Dim _dc2 As IntPtr = _hDC.GetHdc
        BitBlt(_dc1, 0, 0, pMain.ClientSize.Width, pMain.ClientSize.Height, _
         _dc2, 0, 0, SRCCOPY)
        _hDC.ReleaseHdc(_dc2)
        _memDC.ReleaseHdc(_dc1)
        _memDC.Dispose()
        _hDC.Dispose()
        Return _myImage
    End Function

    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        ' Draws the capture at the page origin at its natural size on exactly one page. Any part
        ' wider or taller than the printable area is cut off.
        e.Graphics.DrawImage(m_PrintBitmap, 0, 0)
        e.HasMorePages = False
    End Sub

    Private Sub rbIntake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIntake.Click
        ' The heading is set before the refresh, so UpdateViews sees the new report label text.
        Label4.Text = "Intake Summary Report"
        UpdateViews()
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Label4.Text = "Output Summary Report"
        UpdateViews()
    End Sub

    Private Sub btnCustAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustAnalysis.Click
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' Double-clicking Label1 toggles Panel1 between collapsed (height 0) and 56 pixels.
        If Panel1.Height > 0 Then
            Panel1.Height = 0
        Else
            Panel1.Height = 56
        End If
    End Sub


    Private Sub cbWeekNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWeekNo.CheckedChanged
    End Sub

    Private Sub cbUseThisYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseThisYear.CheckedChanged
    End Sub


    Private Sub cbUseThisYear_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseThisYear.CheckStateChanged

        UpdateViews()
    End Sub

    ''' <summary>
    ''' Shared MouseHover handler that opens help keyed by the form name and the hovered control's
    ''' Name. sender is read late-bound, so a control without Text, or with empty Text, falls back
    ''' to the title "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strHelp As String
        Try
            strHelp = sender.text
        Catch
            strHelp = "Help"
        End Try
        If strHelp = "" Then strHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strHelp, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, children before their parent, and attaches DoHelp to
    ''' every descendant of ParentCont. Each call adds another handler, so calling it twice on the
    ''' same tree would raise DoHelp twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Control As Control
        For Each Control In ParentCont.Controls
            If Control.Controls.Count > 0 Then
                ItterateControls(Control)
            End If
            Try
                AddHandler Control.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' This is a second MyBase.Load handler beside myAnalysisMenu_Load. Controls created after load
    ''' never get the hover handler.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
