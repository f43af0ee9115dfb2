' Fills the stock record form's detail panel for one stock id. First it sets the three kbb check
' boxes from the master record's type code and loads the description fields. The sMADEIN flag then
' picks one of two paths. Made-in items take their cost from s3STOCKCOLOURS and their levels from
' s3STOCKLEVELS; other items take their cost from supplier rows and their levels from
' s3STOCKRANGELEVELS. Both paths then compute markup, available stock and stock value, and look up
' a shelf location. Each section sits in its own Try, so a failure stops only that section and
' leaves its remaining labels as they were.
#Region " Imports "

Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports
Imports ADODB

#End Region

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' RecNo is used as s3STOCKMASTER.SYSID and as sSTOCKID in every other table, and it is
    ''' concatenated straight into each query string. Later sections read label text written by
    ''' earlier ones, such as lCostPrice, lListPrice and lCurrent, so the sections must keep this
    ''' order.
    ''' </summary>
    Private Sub UpdateDetails(ByVal RecNo As Long)

        ' One recordset serves every query in turn. Each Open is followed by a Close before the
        ' next Open, because ADODB will not open a recordset that is already open.
        Dim rsMain As New ADODB.Recordset
        ' Second recordset, needed only for the location lookup, because rsMain is still open on
        ' the loc-level row at that point.
        Dim rstStockMain As New ADODB.Recordset
        Dim sLAYOUT As String
        Dim lTOTRETAIL As Double
        Dim lTOTLISTRCP As Double
        Dim lTOTLISTCOM As Double
        Dim lLIST As Double
        Dim lCOST As Double
        Dim sSQL As String
        Dim lNOLOCS As Integer
        Dim lNOCOLOURS As Integer
        Dim lTOTCURRENT As Integer
        Dim lTOTALLOC As Integer
        Dim lTOTONORD As Integer

        '--------------------------------------------------------------------------------------------
        ' retrieve stock details
        '--------------------------------------------------------------------------------------------
        ' FIND OUT THE PRODUCT TYPE

        Dim oComm As New System.Data.OleDb.OleDbCommand

        Try

        oComm.Connection = myDad.myOleConnection
        ' TOP 1 keeps ExecuteScalar to a single value. That value is converted with CLng and
        ' passed to getKBBType, which returns the letter code tested below.
        oComm.CommandText = "SELECT TOP 1 sKBBTYPE from s3STOCKMASTER where SYSID=" + RecNo.ToString
        Dim kbb As String = getKBBType((CLng(oComm.ExecuteScalar)))
        oComm.Dispose()

        ' The letters map onto the boxes: "K" checks kbb1, "B" checks kbb2 and "A" checks kbb3.
        ' Two-letter codes check both boxes, "O" checks all three, and "X" or "" clears them. Any
        ' other code leaves the boxes unchanged.
        If kbb = "A" Then
            Me.kbb1.Checked = False
            Me.kbb2.Checked = False
            Me.kbb3.Checked = True
        End If
        If kbb = "B" Then
            Me.kbb1.Checked = False
            Me.kbb2.Checked = True
            Me.kbb3.Checked = False
        End If
        If kbb = "K" Then
            Me.kbb1.Checked = True
            Me.kbb2.Checked = False
            Me.kbb3.Checked = False
        End If
        If kbb = "AB" Then
            Me.kbb1.Checked = False
            Me.kbb2.Checked = True
            Me.kbb3.Checked = True
        End If
        If kbb = "AK" Then
            Me.kbb1.Checked = True
            Me.kbb2.Checked = False
            Me.kbb3.Checked = True
        End If
        If kbb = "BK" Then
            Me.kbb1.Checked = True
            Me.kbb2.Checked = True
            Me.kbb3.Checked = False
        End If
        If kbb = "O" Then
            Me.kbb1.Checked = True
            Me.kbb2.Checked = True
            Me.kbb3.Checked = True
        End If
        If kbb = "X" Then
            Me.kbb1.Checked = False
            Me.kbb2.Checked = False
            Me.kbb3.Checked = False
        End If
        If kbb = "" Then
            Me.kbb1.Checked = False
            Me.kbb2.Checked = False
            Me.kbb3.Checked = False
        End If

        Catch ex As Exception

            ' If the query, the CLng conversion or getKBBType throws, all three boxes are cleared,
            ' so a stale type from the previous record is not shown.
            Me.kbb1.Checked = False
            Me.kbb2.Checked = False
            Me.kbb3.Checked = False

        End Try


        ' ISNULL turns missing dates into '' and a missing sUSEACT into 'False'. This lets the
        ' values below be assigned directly to the date editors and to a Boolean Checked property.
        sSQL = "SELECT     ISNULL(sEXPIRYDATE, '') AS sExpirydate, sUSEEXPIRY,  SYSSTOCKCOLLSETFREQ, SYSSTOCKSUBTYPES, sSOLDBY, sPUBLISH, sINGUIDE, sTAGGED, sMADEIN, "
        sSQL = sSQL + "SYSID, sSTOCKID, sOURCODE, sSTOCKTYPE, sSHORTDESC, sDESCRIPTION,ISNULL(sACTIVATEDATE, '') AS PUBDATE, ISNULL(sUSEACT,'False') AS bUSEACT "
        sSQL = sSQL + "FROM s3STOCKDESCRIPTION where sStockID=" + RecNo.ToString
        rsMain.Open(sSQL, myDad.myConnection, 1, -1)
        ' When no description row exists, every label in this block keeps the previous record's
        ' text, and so does chkboxMadeIn, which later picks the branch.
        If rsMain.RecordCount > 0 Then
            rsMain.MoveFirst()
            Me.lProductCode.Text = s3GBCode.FixNull(rsMain.Fields("sOURCODE").Value)
            Me.lLongDesc.Text = s3GBCode.FixNull(rsMain.Fields("sDescription").Value)
            Me.lShortDesc.Text = s3GBCode.FixNull(rsMain.Fields("sShortDesc").Value)

            ' The two discount percentages come from getDISC, not from the stock record. The
            ' made-in branch later does arithmetic on this label text.
            Me.lRetDiscP.Text = getDISC("RETAIL")

            Me.lComDiscP.Text = getDISC("COMMERCIAL")

            Me.lStockType.Text = ""
            Me.lStockType.Text = getStockType(rsMain.Fields("sSTOCKTYPE").Value)
            Me.lTYPECODE.Text = rsMain.Fields("sSTOCKTYPE").Value.ToString
            ' Each flag goes through FixNullBool before it is compared, so a null flag is read the
            ' same way as a False one.
            If s3GBCode.FixNullBool(rsMain.Fields("sINGUIDE").Value) = True Then
                Me.cAvail.Checked = True
            Else
                Me.cAvail.Checked = False
            End If
            If s3GBCode.FixNullBool(rsMain.Fields("sMADEIN").Value) = True Then
                Me.chkboxMadeIn.Checked = True
            Else
                Me.chkboxMadeIn.Checked = False
            End If

            If s3GBCode.FixNullBool(rsMain.Fields("sTAGGED").Value) = True Then
                Me.chkboxTagged.Checked = True
            Else
                Me.chkboxTagged.Checked = False
            End If


            If s3GBCode.FixNullBool(rsMain.Fields("sPUBLISH").Value) = True Then
                Me.cPub.Checked = True
            Else
                Me.cPub.Checked = False
            End If

            If s3GBCode.FixNullBool(rsMain.Fields("sUSEEXPIRY").Value) = True Then
                Me.expChkBox.Checked = True
            Else
                Me.expChkBox.Checked = False
            End If

            Me.ExpiryDate.EditValue = rsMain.Fields("sEXPIRYDATE").Value

            ' Relies on the 'False' default above; the string is converted implicitly to Boolean.
            Me.cbUsePub.Checked = rsMain.Fields("bUSEACT").Value

            Me.dePubDate.EditValue = rsMain.Fields("PUBDATE").Value
            ' The subtype code is looked up by id. FixNullInt keeps a null subtype from breaking
            ' the where-clause text.
            Me.lType.Text = s3GBCode.GetText("sCODE", "agSTOCKSUBTYPES", "SYSSTOCKSUBTYPES=" & s3GBCode.FixNullInt(rsMain.Fields("SYSSTOCKSUBTYPES").Value).ToString, myDad)

            ' GET  COLLECTION SETTING FREQUENCY
            If s3GBCode.GetBool("bCOLLECTIONSET", "s3STOCKTYPES", "SYSID=" & rsMain.Fields("sSTOCKTYPE").Value.ToString, myDad) Then

                Me.pCollSetFreq.Visible = True
                Me.lCollSetFreq.Text = s3GBCode.GetText("vNAME", "agSTOCKCOLLSETFREQ", "SYSSTOCKCOLLSETFREQ=" & s3GBCode.FixNullInt(rsMain.Fields("SYSSTOCKCOLLSETFREQ").Value).ToString, myDad)

            Else

                Me.pCollSetFreq.Visible = False

            End If


        End If
        rsMain.Close()

        ' The accumulators restart at zero on every call. lTOTRETAIL, in particular, is summed in
        ' the supplier loop, and lCOST must be 0 when there are no supplier rows.
        lTOTCURRENT = 0
        lTOTALLOC = 0
        lTOTRETAIL = 0
        lTOTLISTRCP = 0
        lNOLOCS = 0
        lNOCOLOURS = 0
        lTOTONORD = 0
        lLIST = 0
        lCOST = 0


        ' The branch follows the check box just set from sMADEIN, not a fresh read, so the box
        ' state and the figures shown always agree.
        If Me.chkboxMadeIn.Checked = True Then
            '----------------------------------------------------------------
            ' made in
            '----------------------------------------------------------------
            '----------------------------------------------------------------
            ' if made in get totals from colours
            '----------------------------------------------------------------
            '----------------------------------------------------------------
            ' list price recieved
            '----------------------------------------------------------------
            Try
                ' ISNULL around SUM and AVG gives 0 instead of null when there are no rows, so the
                ' assignments to Double do not fail.
                sSQL = "SELECT ISNULL(SUM(sLISTPRICE),0) AS TOTLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lTOTLISTRCP = rsMain.Fields("TOTLISTPRICE").Value
                rsMain.Close()

                sSQL = "SELECT ISNULL(AVG(sLISTPRICE),0) AS AVGLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lLIST = rsMain.Fields("AVGLISTPRICE").Value
                rsMain.Close()

                '----------------------------------------------------------------
                ' cost price 
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sCOST),0) AS TOTCOSTPRICE FROM s3STOCKCOLOURS WHERE sSTOCKID=" + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lTOTLISTCOM = rsMain.Fields("TOTCOSTPRICE").Value
                rsMain.Close()

                ' For made-in items the cost is the plain average of sCOST across this stock's
                ' colour rows.
                sSQL = "SELECT ISNULL(AVG(sCOST),0) AS AVGCOSTPRICE FROM s3STOCKCOLOURS WHERE sSTOCKID=" + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lCOST = rsMain.Fields("AVGCOSTPRICE").Value
                rsMain.Close()

                '----------------------------------------------------------------
                '----------------------------------------------------------------
                ' Discounts
                '----------------------------------------------------------------
                '----------------------------------------------------------------

                Me.lCostPrice.Text = Format(lCOST, "0.00")
                Me.lListPrice.Text = Format(lLIST, "0.00")
                ' With no cost, the markup is shown as the whole list price. For example, list 50
                ' and cost 40 give 10.00, while list 50 and cost 0 give 50.00.
                If lCOST = 0 Then
                    Me.lMarkUp.Text = Format(lLIST, "0.00")
                Else
                    Me.lMarkUp.Text = Format(lLIST - lCOST, "0.00")
                End If

                '12_04_2007  IF = 0 then percentage is simply the list price
                If lCOST = 0 Then
                    Me.lMarkUpPerc.Text = Format(lLIST * 100, "0.0")
                Else
                    Me.lMarkUpPerc.Text = Format((100 / lCOST * lLIST) - 100, "0.0")
                End If

                ' These lines convert label text back to numbers implicitly. It works because the
                ' prices in this branch are formatted "0.00" with no currency sign. With list
                ' 50.00 and a retail discount of 10, the discount amount is 5.00.
                Me.lRetDiscM.Text = Format((Me.lListPrice.Text / 100 * Me.lRetDiscP.Text), "0.00")
                Me.lComDiscM.Text = Format((Me.lListPrice.Text / 100 * Me.lComDiscP.Text), "0.00")
                ' Margin is list minus discount minus cost. With list 50, discount 5 and cost 40,
                ' lMRm is 5.00, and lMRP is 100/40*5 = 12.5 percent. The commercial pair is worked
                ' out the same way from the commercial discount.
                Me.lMRm.Text = Format(Me.lListPrice.Text - Me.lRetDiscM.Text - Me.lCostPrice.Text, "0.00")
                Me.lMCM.Text = Format(Me.lListPrice.Text - Me.lComDiscM.Text - Me.lCostPrice.Text, "0.00")
                Me.lMRP.Text = Format(100 / Me.lCostPrice.Text * Me.lMRm.Text, "0.0")
                Me.lMCP.Text = Format(100 / Me.lCostPrice.Text * Me.lMCM.Text, "0.0")

            Catch ex As Exception


            End Try

            Try

                '----------------------------------------------------------------
                ' stock levels
                '----------------------------------------------------------------
                '----------------------------------------------------------------
                ' MAX LEVEL
                '----------------------------------------------------------------

                sSQL = "SELECT ISNULL(AVG(sMAXLEVEL),0) AS AVGMAXLEVEL FROM s3STOCKLEVELS WHERE sSTOCKID = " + RecNo.ToString
                ' Minimum and maximum are averaged over all level rows for this stock, while
                ' current, allocated and on-order are summed.
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lMaxLevel.Text = rsMain.Fields("AVGMAXLEVEL").Value
                rsMain.Close()


                '----------------------------------------------------------------
                ' MIN LEVEL
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(AVG(sMINLEVEL),0) AS AVGMINLEVEL FROM s3STOCKLEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lMinLevel.Text = rsMain.Fields("AVGMINLEVEL").Value
                rsMain.Close()
                '----------------------------------------------------------------
                ' CURRENT
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sCURRENT),0) AS TOTCURRENT FROM s3STOCKLEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lCurrent.Text = rsMain.Fields("TOTCURRENT").Value
                rsMain.Close()
                '----------------------------------------------------------------
                ' ALLOCATED
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sALLOCATED),0) AS TOTALLOC FROM s3STOCKLEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lAllocated.Text = rsMain.Fields("TOTALLOC").Value
                rsMain.Close()
                '----------------------------------------------------------------
                ' ONORDER
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sONORDER),0) AS TOTONORD FROM s3STOCKLEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lTOTONORD = rsMain.Fields("TOTONORD").Value
                rsMain.Close()

                ' Available equals current plus on order minus allocated. For example, current 20,
                ' on order 5 and allocated 8 give 17. The CInt calls parse the label text set just
                ' above.
                Me.lAvail.Text = Format(CInt(Me.lCurrent.Text) + lTOTONORD - CInt(Me.lAllocated.Text), "0")

                ' value of stock
                Try
                    Dim lVAL As Double

                    ' Stock value is the current quantity times the cost label, so 20 at 40.00
                    ' gives £800.00. If the conversion or multiplication throws, the value falls
                    ' back to £0.00.
                    lVAL = Val(Me.lCurrent.Text) * Me.lCostPrice.Text
                    Me.lValue.Text = Format(lVAL, "£0.00")

                Catch ex As Exception
                    Me.lValue.Text = "£0.00"

                End Try


            Catch ex As Exception

            End Try

            '----------------------------------------------------------------
            ' LOCATION DETAILS
            '----------------------------------------------------------------
            Try

                ' Only the first loc-level row joined to a colour of this stock is used. Its
                ' sLOCATIONID then selects one s3STOCKLOCATIONS row.
                sSQL = "SELECT DISTINCT TOP 1 * FROM s3STOCKLOCLEVEL INNER JOIN s3STOCKCOLOURS ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKCOLOURS.SYSID WHERE s3STOCKLOCLEVEL.sSTOCKID=" + RecNo.ToString

                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                If rsMain.RecordCount > 0 Then
                    rsMain.MoveFirst()
                    sLAYOUT = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" + rsMain.Fields("sLOCATIONID").Value.ToString
                    rstStockMain.Open(sLAYOUT, myDad.myConnection, 1, -1)
                    If rstStockMain.RecordCount > 0 Then
                        rstStockMain.MoveFirst()

                        Me.lLocation.Text = rstStockMain.Fields("BASE").Value.ToString
                        Me.lRow.Text = rstStockMain.Fields("ROW").Value.ToString
                        Me.lRack.Text = rstStockMain.Fields("RACK").Value.ToString
                        Me.lBay.Text = rstStockMain.Fields("BAY").Value.ToString

                    Else
                        ' "na" is shown when the location id has no s3STOCKLOCATIONS row. It is
                        ' also shown, below, when the stock has no loc-level row at all.
                        Me.lLocation.Text = "na"
                        Me.lRow.Text = "na"
                        Me.lRack.Text = "na"
                        Me.lBay.Text = "na"
                    End If

                    rstStockMain.Close()

                Else
                    Me.lLocation.Text = "na"
                    Me.lRow.Text = "na"
                    Me.lRack.Text = "na"
                    Me.lBay.Text = "na"

                End If

                rsMain.Close()

            Catch ex As Exception
                ' The recordset is closed on failure so it is not left open.
                If rsMain.State = ADODB.ObjectStateEnum.adStateOpen Then rsMain.Close()

            End Try

        Else

            '------------------------------------------------------------------
            ' non made in products
            '------------------------------------------------------------------
            '------------------------------------------------------------------
            ' if not made in get totals from ranges
            '------------------------------------------------------------------
            ' list price received
            '----------------------------------------------------------------
            Try

                '----------------------------------------------------------------
                ' list price recieved
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sLISTPRICE),0) AS TOTLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                ' Non-made-in items still take list prices from s3STOCKRANGECOSTING, but their
                ' cost comes from the supplier rows below rather than from colours.
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lTOTLISTRCP = rsMain.Fields("TOTLISTPRICE").Value
                rsMain.Close()

                sSQL = "SELECT ISNULL(AVG(sLISTPRICE),0) AS AVGLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lLIST = rsMain.Fields("AVGLISTPRICE").Value
                rsMain.Close()

                '----------------------------------------------------------------
                ' COST PRICE RECIEVED
                '----------------------------------------------------------------

                sSQL = "SELECT * FROM  s3STOCKRANGECOSTING" _
                + " RIGHT OUTER JOIN" _
                + " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID" _
                + " WHERE s3STOCKRANGECOSTING.sSTOCKID=" + RecNo.ToString

                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                ' need to find out if there are any suppliers assigned
                If rsMain.RecordCount > 0 Then
                    rsMain.MoveFirst()
                    ' Each supplier row adds the lower of its retail and commercial cost, each
                    ' read through FixNullDbl. When the two are equal, the commercial cost is
                    ' taken, which is the same amount.
                    While Not rsMain.EOF
                        Dim dRetail As Double = s3GBCode.FixNullDbl(rsMain.Fields("sRETAILCOST").Value)
                        Dim dComm As Double = s3GBCode.FixNullDbl(rsMain.Fields("sCOMMCOST").Value)
                        If dRetail < dComm Then
                            lTOTRETAIL = lTOTRETAIL + dRetail
                        Else
                            lTOTRETAIL = lTOTRETAIL + dComm
                        End If
                        rsMain.MoveNext()
                    End While
                End If

                ' The cost is the average of those lower costs over the rows returned. Rows (30,
                ' 28) and (25, 27) give (28 + 25) / 2 = 26.5. With no rows, lCOST stays 0.
                If rsMain.RecordCount > 0 Then
                    lCOST = lTOTRETAIL / rsMain.RecordCount
                End If
                rsMain.Close()

                ' In this branch the prices carry a "£" sign, and the discount and margin labels
                ' are not recomputed, so they keep their earlier values.
                Me.lCostPrice.Text = Format(lCOST, "£0.00")
                Me.lListPrice.Text = Format(lLIST, "£0.00")
                If lCOST = 0 Then
                    Me.lMarkUp.Text = Format(lLIST, "£0.00")
                Else
                    Me.lMarkUp.Text = Format(lLIST - lCOST, "£0.00")
                End If

                '12_04_2007  IF = 0 then percentage is simply the list price
                If lCOST = 0 Then
                    Me.lMarkUpPerc.Text = Format(lLIST * 100, "0.0")
                Else
                    Me.lMarkUpPerc.Text = Format((100 / lCOST * lLIST) - 100, "0.0")
                End If


            Catch ex As Exception

            End Try


            '----------------------------------------------------------------
            ' stock levels
            '----------------------------------------------------------------
            Try
                '----------------------------------------------------------------
                ' MAX LEVEL
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(AVG(sMAX),0) AS AVGMAXLEVEL FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " + RecNo.ToString
                ' The level columns here are sMAX and sMIN on s3STOCKRANGELEVELS, rather than
                ' sMAXLEVEL and sMINLEVEL on s3STOCKLEVELS.
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lMaxLevel.Text = rsMain.Fields("AVGMAXLEVEL").Value
                rsMain.Close()


                '----------------------------------------------------------------
                ' MIN LEVEL
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(AVG(sMIN),0) AS AVGMINLEVEL FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lMinLevel.Text = rsMain.Fields("AVGMINLEVEL").Value
                rsMain.Close()
                '----------------------------------------------------------------
                ' CURRENT
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sCURRENT),0) AS TOTCURRENT FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lCurrent.Text = rsMain.Fields("TOTCURRENT").Value
                rsMain.Close()
                '----------------------------------------------------------------
                ' ALLOCATED
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sALLOCATED),0) AS TOTALLOC FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                Me.lAllocated.Text = rsMain.Fields("TOTALLOC").Value
                rsMain.Close()
                '----------------------------------------------------------------
                ' ONORDER
                '----------------------------------------------------------------
                sSQL = "SELECT ISNULL(SUM(sONORDER),0) AS TOTONORD FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                lTOTONORD = rsMain.Fields("TOTONORD").Value
                rsMain.Close()

                ' Same available-stock rule as above: current plus on order minus allocated.
                Me.lAvail.Text = Format(CInt(Me.lCurrent.Text) + lTOTONORD - CInt(Me.lAllocated.Text), "0")

                ' value of stock
                Try
                    Dim lVAL As Double

                    ' lCostPrice.Text carries a "£" prefix in this branch. If the conversion
                    ' throws, the catch shows £0.00.
                    lVAL = Val(Me.lCurrent.Text) * Me.lCostPrice.Text
                    Me.lValue.Text = Format(lVAL, "£0.00")

                Catch ex As Exception
                    Me.lValue.Text = "£0.00"

                End Try


            Catch ex As Exception

            End Try

            '----------------------------------------------------------------
            'LOCATIONS
            '----------------------------------------------------------------
            Try

                ' For ranges, the loc-level sCOLOURID column is matched against the range
                ' costing's sRANGEID instead of a colour SYSID.
                sSQL = "SELECT DISTINCT TOP 1 * FROM s3STOCKLOCLEVEL INNER JOIN s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID WHERE s3STOCKLOCLEVEL.sSTOCKID = " + RecNo.ToString
                rsMain.Open(sSQL, myDad.myConnection, 1, -1)
                If rsMain.RecordCount > 0 Then
                    rsMain.MoveFirst()

                    sLAYOUT = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" + rsMain.Fields("sLOCATIONID").Value.ToString
                    rstStockMain.Open(sLAYOUT, myDad.myConnection, 1, -1)
                    If rstStockMain.RecordCount > 0 Then
                        rstStockMain.MoveFirst()
                        Me.lLocation.Text = rstStockMain.Fields("BASE").Value.ToString
                        Me.lRow.Text = rstStockMain.Fields("ROW").Value.ToString
                        Me.lRack.Text = rstStockMain.Fields("RACK").Value.ToString
                        Me.lBay.Text = rstStockMain.Fields("BAY").Value.ToString
                    Else
                        Me.lLocation.Text = "na"
                        Me.lRow.Text = "na"
                        Me.lRack.Text = "na"
                        Me.lBay.Text = "na"

                    End If
                    rstStockMain.Close()
                Else
                    ' No loc-level row for any of this stock's ranges, so all four location labels
                    ' show "na".
                    Me.lLocation.Text = "na"
                    Me.lRow.Text = "na"
                    Me.lRack.Text = "na"
                    Me.lBay.Text = "na"
                End If

                rsMain.Close()
            Catch ex As Exception

            End Try

        End If

        ' Runs whichever branch was taken, after all detail labels have been filled.
        UpdateUserInfo(RecNo)

    End Sub

End Class
