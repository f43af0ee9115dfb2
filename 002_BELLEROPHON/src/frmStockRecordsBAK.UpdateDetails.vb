' Loads one stock item, identified by its SYSID, into the stock record form. First the item's KBB
' type code from s3STOCKMASTER sets three check boxes, and the description row sets the text
' labels and flags. Then chkboxMadeIn picks one of two branches. Each branch fills prices, stock
' levels, stock value and storage location from its own tables. UpdateUserInfo runs last. Later
' steps read numbers back from labels earlier steps filled, so the order of steps matters, and a
' failure inside any Try block leaves that block's remaining labels showing their previous values.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraReports
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTab
Imports DevExpress.XtraTreeList
Imports System.Drawing
Imports DevExpress.XtraPrinting
Imports ADODB

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form


#Region " Code "
#Region "Update Details"

    ''' <summary>
    ''' Only the KBB lookup and the later price, level and location blocks sit inside Try blocks. A
    ''' failure in the description query, the label filling or UpdateUserInfo propagates to the
    ''' caller.
    ''' </summary>
    Private Sub UpdateDetails(ByVal RecNo As Long)
        Dim RS3 As New ADODB.Recordset
        Dim RS2 As New ADODB.Recordset
        Dim VQry As String
        Dim vqry2 As String
        Dim cmd As New OleDb.OleDbCommand
        Dim strKBBNO As String

        Try
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = "SELECT TOP 1 sKBBTYPE from s3STOCKMASTER where SYSID=" & RecNo.ToString
            ' The command is disposed only on this success path. If the query or getKBBType
            ' throws, the Catch below clears all three boxes instead.
            strKBBNO = getKBBType(cmd.ExecuteScalar)
            cmd.Dispose()

            ' Each letter maps to one box: K to kbb1, B to kbb2, A to kbb3. So "AK" ticks kbb1 and
            ' kbb3, "O" ticks all three, and "X" or "" clears them. Any other code leaves the
            ' boxes as the previous record set them.
            If strKBBNO = "A" Then
                Me.kbb1.Checked = False : Me.kbb2.Checked = False : Me.kbb3.Checked = True
            End If
            If strKBBNO = "B" Then
                Me.kbb1.Checked = False : Me.kbb2.Checked = True : Me.kbb3.Checked = False
            End If
            If strKBBNO = "K" Then
                Me.kbb1.Checked = True : Me.kbb2.Checked = False : Me.kbb3.Checked = False
            End If
            If strKBBNO = "AB" Then
                Me.kbb1.Checked = False : Me.kbb2.Checked = True : Me.kbb3.Checked = True
            End If
            If strKBBNO = "AK" Then
                Me.kbb1.Checked = True : Me.kbb2.Checked = False : Me.kbb3.Checked = True
            End If
            If strKBBNO = "BK" Then
                Me.kbb1.Checked = True : Me.kbb2.Checked = True : Me.kbb3.Checked = False
            End If
            If strKBBNO = "O" Then
                Me.kbb1.Checked = True : Me.kbb2.Checked = True : Me.kbb3.Checked = True
            End If
            If strKBBNO = "X" Then
                Me.kbb1.Checked = False : Me.kbb2.Checked = False : Me.kbb3.Checked = False
            End If
            If strKBBNO = "" Then
                Me.kbb1.Checked = False : Me.kbb2.Checked = False : Me.kbb3.Checked = False
            End If

        Catch ex As Exception
            Me.kbb1.Checked = False : Me.kbb2.Checked = False : Me.kbb3.Checked = False
        End Try

        VQry = "SELECT     ISNULL(sEXPIRYDATE, '') AS sExpirydate, sUSEEXPIRY,  SYSSTOCKCOLLSETFREQ, SYSSTOCKSUBTYPES, sSOLDBY, sPUBLISH, sINGUIDE, sTAGGED, sMADEIN, "
        VQry = VQry + "SYSID, sSTOCKID, sOURCODE, sSTOCKTYPE, sSHORTDESC, sDESCRIPTION FROM s3STOCKDESCRIPTION where sStockID=" & RecNo.ToString
        ' A keyset cursor is opened so that RecordCount reports the real row count, which the > 0
        ' tests here and below rely on.
        RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        ' With no description row, the text labels are cleared; the check boxes keep whatever
        ' the previous record put there.
        lProductCode.Text = "" : lLongDesc.Text = "" : lShortDesc.Text = ""
        If RS3.RecordCount > 0 Then
            RS3.MoveFirst()
            lProductCode.Text = FixNull(RS3.Fields("sOURCODE").Value)
            lLongDesc.Text = FixNull(RS3.Fields("sDescription").Value)
            lShortDesc.Text = FixNull(RS3.Fields("sShortDesc").Value)

            ' The discount percentages are only refreshed when a description row exists. The
            ' made-in branch later reads them back from these labels.
            lRetDiscP.Text = getDISC("RETAIL")
            lComDiscP.Text = getDISC("COMMERCIAL")

            lStockType.Text = ""
            ' lTYPECODE keeps the raw sSTOCKTYPE value while lStockType shows the name
            ' getStockType returns for it.
            lStockType.Text = getStockType(RS3.Fields("sSTOCKTYPE").Value)
            lTYPECODE.Text = RS3.Fields("sSTOCKTYPE").Value.ToString
            ' The five flag check boxes copy their columns through FixNullBool, so each box is set
            ' to either True or False for this record.
            If FixNullBool(RS3.Fields("sINGUIDE").Value) = True Then
                cAvail.Checked = True
            Else
                cAvail.Checked = False
            End If
            If FixNullBool(RS3.Fields("sMADEIN").Value) = True Then
                chkboxMadeIn.Checked = True
            Else
                chkboxMadeIn.Checked = False
            End If
            If FixNullBool(RS3.Fields("sTAGGED").Value) = True Then
                chkboxTagged.Checked = True
            Else
                chkboxTagged.Checked = False
            End If
            If FixNullBool(RS3.Fields("sPUBLISH").Value) = True Then
                cPub.Checked = True
            Else
                cPub.Checked = False
            End If
            If FixNullBool(RS3.Fields("sUSEEXPIRY").Value) = True Then
                expChkBox.Checked = True
            Else
                expChkBox.Checked = False
            End If
            ' The expiry date is taken as the query returns it. The SELECT turns a null
            ' sEXPIRYDATE into '', so the editor is given '' rather than a database null.
            ExpiryDate.EditValue = RS3.Fields("sEXPIRYDATE").Value

            lType.Text = GetText("sCODE", "agSTOCKSUBTYPES", "SYSSTOCKSUBTYPES=" & FixNullInt(RS3.Fields("SYSSTOCKSUBTYPES").Value).ToString, myDad)

            ' The collection-set frequency panel only shows when the item's stock type has
            ' bCOLLECTIONSET set. Otherwise it is hidden and lCollSetFreq keeps its old text.
            If GetBool("bCOLLECTIONSET", "s3STOCKTYPES", "SYSID=" & RS3.Fields("sSTOCKTYPE").Value.ToString, myDad) = True Then
                pCollSetFreq.Visible = True
                lCollSetFreq.Text = GetText("vNAME", "agSTOCKCOLLSETFREQ", "SYSSTOCKCOLLSETFREQ=" & FixNullInt(RS3.Fields("SYSSTOCKCOLLSETFREQ").Value).ToString, myDad)
            Else
                pCollSetFreq.Visible = False
            End If
        End If
        RS3.Close()
        Dim listPrice As Double = 0
        Dim AvgListPrice As Double = 0
        Dim totCostPrice As Double = 0
        Dim AvgCostPrice As Double = 0
        Dim MaxLevel As Integer = 0
        Dim minLevel As Integer = 0
        Dim CurrentLevel As Integer = 0
        Dim Allocated As Integer = 0
        Dim OnOrder As Integer = 0
        ' The branch follows chkboxMadeIn as just set from sMADEIN. With no description row, it
        ' follows the previous record's state. Made-in items take cost and levels from
        ' s3STOCKCOLOURS and s3STOCKLEVELS; others take them from supplier costs and
        ' s3STOCKRANGELEVELS.
        If chkboxMadeIn.Checked = True Then
            Try
                ' Every aggregate query wraps its result in ISNULL(...,0), so an item with no rows
                ' reads 0 rather than a database null.
                VQry = "SELECT ISNULL(SUM(sLISTPRICE),0) AS TOTLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                listPrice = RS3.Fields("TOTLISTPRICE").Value
                RS3.Close()

                VQry = "SELECT ISNULL(AVG(sLISTPRICE),0) AS AVGLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                AvgListPrice = RS3.Fields("AVGLISTPRICE").Value
                RS3.Close()

                VQry = "SELECT ISNULL(SUM(sCOST),0) AS TOTCOSTPRICE FROM s3STOCKCOLOURS WHERE sSTOCKID=" + RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                totCostPrice = RS3.Fields("TOTCOSTPRICE").Value
                RS3.Close()

                VQry = "SELECT ISNULL(AVG(sCOST),0) AS AVGCOSTPRICE FROM s3STOCKCOLOURS WHERE sSTOCKID=" + RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                AvgCostPrice = RS3.Fields("AVGCOSTPRICE").Value
                RS3.Close()

                lCostPrice.Text = Format(AvgCostPrice, "0.00")
                lListPrice.Text = Format(AvgListPrice, "0.00")
                ' With a zero cost, the markup is the whole list price and the percentage is list
                ' × 100. With list 12 and cost 8, the markup is 4.00 and the percentage is (100 /
                ' 8 × 12) − 100 = 50.0.
                If AvgCostPrice = 0 Then
                    lMarkUp.Text = Format(AvgListPrice, "0.00")
                Else
                    lMarkUp.Text = Format(AvgListPrice - AvgCostPrice, "0.00")
                End If
                If AvgCostPrice = 0 Then
                    lMarkUpPerc.Text = Format((AvgListPrice * 100), "0.0")
                Else
                    lMarkUpPerc.Text = Format((100 / AvgCostPrice * AvgListPrice) - 100, "0.0")
                End If

                ' These steps read the rounded label texts back with CDbl, so later figures use
                ' 2-decimal values. With list 20.00 and retail discount 10, the discount is 20.00
                ' / 100 × 10 = 2.00.
                lRetDiscM.Text = Format((CDbl(lListPrice.Text) / 100) * CDbl(lRetDiscP.Text), "0.00")
                lComDiscM.Text = Format((CDbl(lListPrice.Text) / 100) * CDbl(lComDiscP.Text), "0.00")

                lMRm.Text = Format(CDbl(lListPrice.Text) - CDbl(lRetDiscM.Text) - CDbl(lCostPrice.Text), "0.00")
                lMCM.Text = Format(CDbl(lListPrice.Text) - CDbl(lComDiscM.Text) - CDbl(lCostPrice.Text), "0.00")

                lMRP.Text = Format((100 / CDbl(lCostPrice.Text)) * CDbl(lMRm.Text), "0.0")
                lMCP.Text = Format((100 / CDbl(lCostPrice.Text)) * CDbl(lMCM.Text), "0.0")
            Catch ex As Exception
            End Try
            Try
                ' Maximum and minimum levels are averaged across the item's level rows, while
                ' current, allocated and on-order are summed.
                VQry = "SELECT ISNULL(AVG(sMAXLEVEL),0) AS AVGMAXLEVEL FROM s3STOCKLEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lMaxLevel.Text = RS3.Fields("AVGMAXLEVEL").Value
                RS3.Close()

                VQry = "SELECT ISNULL(AVG(sMINLEVEL),0) AS AVGMINLEVEL FROM s3STOCKLEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lMinLevel.Text = RS3.Fields("AVGMINLEVEL").Value
                RS3.Close()

                VQry = "SELECT ISNULL(SUM(sCURRENT),0) AS TOTCURRENT FROM s3STOCKLEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lCurrent.Text = RS3.Fields("TOTCURRENT").Value
                RS3.Close()

                VQry = "SELECT ISNULL(SUM(sALLOCATED),0) AS TOTALLOC FROM s3STOCKLEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lAllocated.Text = RS3.Fields("TOTALLOC").Value
                RS3.Close()

                VQry = "SELECT ISNULL(SUM(sONORDER),0) AS TOTONORD FROM s3STOCKLEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                OnOrder = RS3.Fields("TOTONORD").Value
                RS3.Close()

                ' Available stock is current plus on order minus allocated. For example, 10 + 5 −
                ' 3 = 12.
                lAvail.Text = Format((CInt(lCurrent.Text) + OnOrder - CInt(lAllocated.Text)), "0")

                Try
                    ' The stock value is the current quantity times the average cost from the
                    ' price block. For example, 10 × 8.00 gives "£80.00". If the cost label cannot
                    ' be converted, the inner Catch shows "£0.00" instead of abandoning the level
                    ' labels.
                    Dim RealValue As Double = Val(lCurrent.Text) * CDbl(lCostPrice.Text)
                    lValue.Text = Format(RealValue, "£0.00")
                Catch ex As Exception
                    lValue.Text = "£0.00"
                End Try
            Catch ex As Exception
            End Try

            Try
                ' The location comes from the first location-level row whose colour matches an
                ' s3STOCKCOLOURS row. That row's sLOCATIONID then selects the s3STOCKLOCATIONS
                ' record.
                VQry = "SELECT DISTINCT TOP 1 * FROM s3STOCKLOCLEVEL INNER JOIN s3STOCKCOLOURS ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKCOLOURS.SYSID WHERE s3STOCKLOCLEVEL.sSTOCKID=" & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If RS3.RecordCount > 0 Then
                    RS3.MoveFirst()
                    vqry2 = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & RS3.Fields("sLOCATIONID").Value.ToString
                    RS2.Open(vqry2, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    If RS2.RecordCount > 0 Then
                        RS2.MoveFirst()
                        lLocation.Text = RS2.Fields("BASE").Value.ToString
                        lRow.Text = RS2.Fields("ROW").Value.ToString
                        lRack.Text = RS2.Fields("RACK").Value.ToString
                        lBay.Text = RS2.Fields("BAY").Value.ToString
                    Else
                        lLocation.Text = "na"
                        lRow.Text = "na"
                        lRack.Text = "na"
                        lBay.Text = "na"
                    End If
                    RS2.Close()
                Else
                    lLocation.Text = "na"
                    lRow.Text = "na"
                    lRack.Text = "na"
                    lBay.Text = "na"
                End If

                RS3.Close()
            Catch ex As Exception
            End Try
        Else
            Try
                ' Unlike the made-in branch, this branch does not recompute the discount and
                ' margin labels. They keep whatever text they held before.
                VQry = "SELECT ISNULL(SUM(sLISTPRICE),0) AS TOTLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                listPrice = RS3.Fields("TOTLISTPRICE").Value
                RS3.Close()

                VQry = "SELECT ISNULL(AVG(sLISTPRICE),0) AS AVGLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" + RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                AvgListPrice = RS3.Fields("AVGLISTPRICE").Value
                RS3.Close()

                ' Each supplier row counts the lower of its retail and commercial cost, and these
                ' are averaged over all rows, a null cost counting as 0. For example, rows (5, 4)
                ' and (6, 7) give (4 + 6) / 2 = 5.00.
                VQry = "SELECT * FROM  s3STOCKRANGECOSTING RIGHT OUTER JOIN s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE s3STOCKRANGECOSTING.sSTOCKID=" + RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If RS3.RecordCount > 0 Then
                    RS3.MoveFirst()
                    While RS3.EOF = False
                        If FixNullDbl(RS3.Fields("sRETAILCOST").Value) < FixNullDbl(RS3.Fields("sCOMMCOST").Value) Then
                            totCostPrice = totCostPrice + FixNullDbl(RS3.Fields("sRETAILCOST").Value)
                        Else
                            totCostPrice = totCostPrice + FixNullDbl(RS3.Fields("sCOMMCOST").Value)
                        End If
                        RS3.MoveNext()
                    End While
                End If
                If RS3.RecordCount > 0 Then
                    ' With zero joined rows the division is skipped and the average cost stays 0.
                    ' That 0 then takes the zero-cost markup path below.
                    AvgCostPrice = totCostPrice / RS3.RecordCount
                End If
                RS3.Close()

                ' Prices in this branch are formatted with a "£" prefix, while the made-in branch
                ' uses plain "0.00". Later steps re-read lCostPrice.Text, so they see whichever
                ' form was written.
                lCostPrice.Text = Format(AvgCostPrice, "£0.00")
                lListPrice.Text = Format(AvgListPrice, "£0.00")
                If AvgCostPrice = 0 Then
                    lMarkUp.Text = Format(AvgListPrice, "£0.00")
                Else
                    lMarkUp.Text = Format(AvgListPrice - AvgCostPrice, "£0.00")
                End If
                If AvgCostPrice = 0 Then
                    lMarkUpPerc.Text = Format((AvgListPrice * 100), "0.0")
                Else
                    lMarkUpPerc.Text = Format((100 / AvgCostPrice * AvgListPrice) - 100, "0.0")
                End If
            Catch ex As Exception
            End Try

            Try
                ' The same level arithmetic as the made-in branch, but read from the sMAX and sMIN
                ' columns of s3STOCKRANGELEVELS.
                VQry = "SELECT ISNULL(AVG(sMAX),0) AS AVGMAXLEVEL FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lMaxLevel.Text = RS3.Fields("AVGMAXLEVEL").Value
                RS3.Close()

                VQry = "SELECT ISNULL(AVG(sMIN),0) AS AVGMINLEVEL FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lMinLevel.Text = RS3.Fields("AVGMINLEVEL").Value
                RS3.Close()

                VQry = "SELECT ISNULL(SUM(sCURRENT),0) AS TOTCURRENT FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lCurrent.Text = RS3.Fields("TOTCURRENT").Value
                RS3.Close()

                VQry = "SELECT ISNULL(SUM(sALLOCATED),0) AS TOTALLOC FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lAllocated.Text = RS3.Fields("TOTALLOC").Value
                RS3.Close()

                VQry = "SELECT ISNULL(SUM(sONORDER),0) AS TOTONORD FROM s3STOCKRANGELEVELS WHERE sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                OnOrder = RS3.Fields("TOTONORD").Value
                RS3.Close()

                ' For example, current 10, on order 5 and allocated 3 give 12 available.
                lAvail.Text = Format((CInt(lCurrent.Text) + OnOrder - CInt(lAllocated.Text)), "0")

                Try
                    ' If CDbl cannot convert the cost label, the inner Catch shows "£0.00".
                    Dim RealValue As Double = Val(lCurrent.Text) * CDbl(lCostPrice.Text)
                    lValue.Text = Format(RealValue, "£0.00")
                Catch ex As Exception
                    lValue.Text = "£0.00"
                End Try
            Catch ex As Exception
            End Try

            Try
                ' Here location-level rows are matched by sCOLOURID against the range costing
                ' table's sRANGEID rather than a colour SYSID. The first match chooses the
                ' location record.
                VQry = "SELECT DISTINCT TOP 1 * FROM s3STOCKLOCLEVEL INNER JOIN s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID WHERE s3STOCKLOCLEVEL.sSTOCKID = " & RecNo.ToString
                RS3.Open(VQry, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If RS3.RecordCount > 0 Then
                    RS3.MoveFirst()
                    vqry2 = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & RS3.Fields("sLOCATIONID").Value.ToString
                    RS2.Open(vqry2, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    If RS2.RecordCount > 0 Then
                        RS2.MoveFirst()
                        lLocation.Text = RS2.Fields("BASE").Value.ToString
                        lRow.Text = RS2.Fields("ROW").Value.ToString
                        lRack.Text = RS2.Fields("RACK").Value.ToString
                        lBay.Text = RS2.Fields("BAY").Value.ToString
                    Else
                        lLocation.Text = "na"
                        lRow.Text = "na"
                        lRack.Text = "na"
                        lBay.Text = "na"
                    End If
                    RS2.Close()
                Else
                    ' With no matching location-level row, all four location labels show "na".
                    lLocation.Text = "na"
                    lRow.Text = "na"
                    lRack.Text = "na"
                    lBay.Text = "na"
                End If
                RS3.Close()
            Catch ex As Exception
            End Try
        End If
        ' Runs after either branch. The empty Catch blocks above let it run even when a price,
        ' level or location block failed.
        UpdateUserInfo(RecNo)
    End Sub


#End Region


#End Region
End Class
