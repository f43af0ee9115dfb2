' Shows factory orders due in a delivery-date window as a colour-coded list view. FormStart sets
' the caption from s3ZCONST, fills the order-type combo, sets the date range and calls PopList.
' PopList runs one SQL query that has correlated subqueries for unit, tagged and worktop counts,
' then fills lviewFactOrders row by row and colours each row from the order's latest progress
' code. btnRefreshList rebuilds the filter fragments from the combos and date pickers and calls
' PopList again. CheckItemStatus derives an order status from its detail lines and can write it
' back through UpdateOrderProgress. Column clicks share the sortColumn field to toggle sort
' direction.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports ADODB

Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the parent's open-form flag, then removes this screen's user record, which is keyed
    ''' by the number held in Tag. Each step has its own Try, so a failure in the first (or a Tag
    ''' that CLng cannot convert) never stops the second.
    ''' </summary>
    Private Sub frmFactOrders2SF_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bFactOrdersSF = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Load, so the skin is applied once when the form first loads
    ''' rather than on each activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' The order matters: SetBtns reads configuration first, and CalcDTPs must run after dtpFrom is
    ''' set because it derives dtpTo from it. The removed tab page is taken out of the TabPages
    ''' collection.
    ''' </summary>
    Public Sub FormStart()
        SetBtns()

        tcFactOrders.TabPages.Remove(tpExplode)
        Call PopOrdType(cboxOrdType)
        cboxOrdType.Text = "ALL"

        dtpFrom.Value = Now()
        ' Example: on a Thursday, dtpFrom is Thursday and CalcDTPs moves Saturday on to Monday, so
        ' the first list covers Thursday to Monday.
        Call CalcDTPs()

        ' Every PopList filter is a raw SQL fragment appended straight after the WHERE clause.
        ' Each one must therefore start with "AND " and end with a space, or be empty.
        PopList("", "", "AND (s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') ", "")
    End Sub

    ''' <summary>
    ''' The caption and sBtnSQL both come from the same s3ZCONST row. sBtnSQL is a form-level field
    ''' kept for later use, and the designer caption stays unless the stored text is non-empty.
    ''' </summary>
    Private Sub SetBtns()
        Dim sBtnText As String = ""
        sBtnText = GetText("sBTNTEXT", "s3ZCONST", "NAME='FACTORDSF_BTN_APPL'", myDad)
        sBtnSQL = GetText("sVAL", "s3ZCONST", "NAME='FACTORDSF_BTN_APPL'", myDad)
        If sBtnText <> "" Then
            btnPrintAppl.Text = sBtnText
        End If
    End Sub

    ''' <summary>
    ''' Items tagged "1" are never checked. Every other item is hidden when CanUserAccessNew refuses
    ''' access, and nothing here makes an item visible again.
    ''' </summary>
    Private Sub DoSecCheck()
        Dim tmpSecItem As ToolStripItem
        For Each tmpSecItem In cmsItems.Items
            If tmpSecItem.Tag <> "1" Then
                If Not CanUserAccessNew(myDad, Me.Name, tmpSecItem.Name, myDad.UserId.ToString, False, False) Then
                    tmpSecItem.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The four fragments are appended in the order type, order number, date, main type. They are
    ''' passed ByRef but never changed. On any error the list may stay partly filled, because it is
    ''' cleared before rows are added.
    ''' </summary>
    Private Sub PopList(ByRef MyOrdTypeFilter As String, ByRef myOrderNoFilter As String, ByRef myDateFilter As String, ByRef myMainType As String)
        Dim myAddWTops As Boolean

        Dim TaggedCount As Short
        Dim ItemCount As Short

        Dim myItem As ListViewItem
        Dim mySelectedIndex As Short = -1
        Dim myForeColor As Color
        Dim myBackColor As Color
        Dim myCarcBackColor As Color
        Dim myFont As Font
        Dim myCarcColour As String = ""
        Dim myCARCValue As String
        Dim myQty As Short
        Dim ordResult As ADODB.Recordset
        Dim stgSQLStatus As String
        Dim myOrdStatus As String
        Dim myOrdStatusID As Short
        Dim tmpOrdProgID As String
        Dim tmpOrdProgSysID As Long

        ordResult = New ADODB.Recordset
        stgSQLStatus = ""
        myFont = lviewFactOrders.Font
        myQty = 0
        Dim mySelIndex As Integer = 0
        myAddWTops = True

        Try

            Dim myORDPROGSQL As String = ""
            ' Clearance 7 or above sees progress orders 3 to 29 across live, delivered and
            ' complete statuses. Lower clearance sees only live orders at progress 3 to 13.
            If myDad.SecClear >= 7 Then
                myORDPROGSQL = "WHERE (s3ORDERPROGRESS.oORDER >=3) AND (s3ORDERPROGRESS.oORDER <=29) AND " & _
                                                        "(s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & " OR s3ORDERSTATUS.SYSID =" & cnstDELIVERED & " OR s3ORDERSTATUS.SYSID =" & cnstCOMPORDER & ") "
            Else
                myORDPROGSQL = "WHERE (s3ORDERPROGRESS.oORDER >=3) AND (s3ORDERPROGRESS.oORDER <=13) AND (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & ") "
            End If
            ' Units sums quantities of type-code '1' lines, TAGGEDUNITS sums those whose stock is
            ' tagged 'True', and WTOPCNT counts type-code 14 lines. ISNULL turns an order with no
            ' such lines into 0. The final left join to s3ORDERDETAIL_1 returns one row per detail
            ' line, and DISTINCT collapses these to one row per order.
            stgSQLStatus = "SELECT DISTINCT s3ORDERS_1.SYSID AS ORDERNO, s3COLOURS.cDESCRIPTION AS CARCCOLOUR, s3ORDERINFO.sACTDATE AS DELDATE, ISNULL "
            stgSQLStatus = stgSQLStatus & "((SELECT     SUM(s3ORDERDETAIL_3.sQTY) AS Units "
            stgSQLStatus = stgSQLStatus & "FROM         s3ORDERDETAIL AS s3ORDERDETAIL_3 INNER JOIN "
            stgSQLStatus = stgSQLStatus & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON s3ORDERDETAIL_3.sITEM = s3STOCKDESCRIPTION_2.sSTOCKID INNER JOIN "
            stgSQLStatus = stgSQLStatus & "s3STOCKTYPES AS s3STOCKTYPES_2 ON s3STOCKDESCRIPTION_2.sSTOCKTYPE = s3STOCKTYPES_2.SYSID "
            stgSQLStatus = stgSQLStatus & "WHERE     (s3STOCKTYPES_2.sTYPECODE = '1') AND (s3ORDERDETAIL_3.sORDERID = s3ORDERS_1.SYSID) "
            stgSQLStatus = stgSQLStatus & "GROUP BY s3ORDERDETAIL_3.sORDERID), 0) AS Units, s3COLOURS.cCOLOR AS COLOUR, s3ORDERPROGRESS.oORDER AS ORDPROG, "
            stgSQLStatus = stgSQLStatus & "s3ORDERTYPELEVEL3.lDESC AS ORDTYPE, s3ORDERSTATUS.SYSID AS ORDSTATID, s3ORDERPROGRESS.SYSID AS ORDPROGID, "
            stgSQLStatus = stgSQLStatus & "s3ORDERTYPELEVEL1.lDESC AS KBB, ISNULL "
            stgSQLStatus = stgSQLStatus & "((SELECT     SUM(s3ORDERDETAIL_2.sQTY) AS QTY "
            stgSQLStatus = stgSQLStatus & "FROM         s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 LEFT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES_1.SYSID RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERDETAIL AS s3ORDERDETAIL_2 ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL_2.sITEM RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERS ON s3ORDERDETAIL_2.sORDERID = s3ORDERS.SYSID "
            stgSQLStatus = stgSQLStatus & "WHERE (s3STOCKTYPES_1.sTYPECODE = 1) AND (s3STOCKDESCRIPTION_1.sTAGGED = 'True') AND (s3ORDERS.SYSID = s3ORDERS_1.SYSID) "
            stgSQLStatus = stgSQLStatus & "GROUP BY s3ORDERS.SYSID), 0) AS TAGGEDUNITS, s3RANGES.rRANGENAME, "
            stgSQLStatus = stgSQLStatus & "ISNULL((SELECT     COUNT(s3ORDERDETAIL.SYSID) AS CNT "
            stgSQLStatus = stgSQLStatus & "FROM          s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION LEFT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3STOCKTYPES AS s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERDETAIL AS s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERS AS s3ORDERS_2 ON s3ORDERDETAIL.sORDERID = s3ORDERS_2.SYSID "
            stgSQLStatus = stgSQLStatus & "WHERE      (s3STOCKTYPES.sTYPECODE = 14) AND (s3ORDERDETAIL.sORDERID = s3ORDERS_1.SYSID)),0) AS WTOPCNT "
            stgSQLStatus = stgSQLStatus & "FROM         s3COLOURS RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3RANGES RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERINFO ON s3RANGES.SYSID = s3ORDERINFO.sDEFRANGE ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERTYPELEVEL1 RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERTYPE ON s3ORDERTYPELEVEL1.SYSID = s3ORDERTYPE.sLEVEL1 RIGHT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERS AS s3ORDERS_1 LEFT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERSTATUS ON s3ORDERS_1.ORDSTATUS = s3ORDERSTATUS.SYSID ON s3ORDERTYPE.sORDID = s3ORDERS_1.SYSID LEFT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERPROGRESS ON s3ORDERS_1.ORDPROGRESS = s3ORDERPROGRESS.SYSID ON "
            stgSQLStatus = stgSQLStatus & "s3ORDERINFO.sORDERID = s3ORDERS_1.SYSID LEFT OUTER JOIN "
            stgSQLStatus = stgSQLStatus & "s3ORDERDETAIL AS s3ORDERDETAIL_1 ON s3ORDERS_1.SYSID = s3ORDERDETAIL_1.sORDERID "
            stgSQLStatus = stgSQLStatus & myORDPROGSQL
            ' The fragments are joined with no separator of their own, so each caller supplies its
            ' own leading AND and spacing.
            stgSQLStatus = stgSQLStatus & MyOrdTypeFilter & myOrderNoFilter & myDateFilter & myMainType

            stgSQLStatus = stgSQLStatus & "ORDER BY UNITS DESC,TAGGEDUNITS DESC"

            ' A keyset cursor is used so that RecordCount holds the real row count, which the loop
            ' below depends on. A forward-only cursor would report -1.
            ordResult.Open(stgSQLStatus, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' The selection is saved by position, not by order number. If rows shift after the
            ' refresh, a different order may be reselected at the same index.
            If lviewFactOrders.Items.Count > 0 Then
                If lviewFactOrders.SelectedItems.Count > 0 Then                  'Assign the current listview index so at the end of the refresh it will reselect
                    mySelectedIndex = lviewFactOrders.SelectedItems(0).Index
                End If
            End If


            lviewFactOrders.Items.Clear()

            If ordResult.RecordCount > 0 Then

                ordResult.MoveFirst()

                ' The loop runs RecordCount times with one MoveNext per pass, whether or not the
                ' row is shown. ItemCount is a Short, so a result beyond 32767 rows overflows into
                ' the outer Catch.
                For ItemCount = 1 To ordResult.RecordCount
                    ' myAddWTops starts True and is only re-evaluated while the checkbox is
                    ' ticked. Unticked, every order is listed; ticked, only orders with at least
                    ' one worktop line are listed.
                    If cbWorktops.Checked Then
                        If ordResult.Fields("WTOPCNT").Value > 0 Then
                            myAddWTops = True
                        Else
                            myAddWTops = False
                        End If
                    End If
                    If myAddWTops Then

                        myQty = ordResult.Fields("UNITS").Value

                        ' Black on MistyRose is the default row style, and it stays for any
                        ' progress code not matched below.
                        myForeColor = Color.Black
                        myBackColor = Color.MistyRose
                        myOrdStatus = ""
                        ' GetLatestProg's result is used as an oORDER value, and 0 means none was
                        ' found at or below 20. A nonzero value is mapped to its s3ORDERPROGRESS
                        ' SYSID and then to its oCODE, which chooses the colour below.
                        myOrdStatusID = GetLatestProg(ordResult.Fields("ORDERNO").Value.ToString, "<=", "20", myDad)

                        tmpOrdProgID = ""
                        If myOrdStatusID <> 0 Then
                            tmpOrdProgSysID = GetID("SYSID", "s3ORDERPROGRESS", "oORDER=" & myOrdStatusID.ToString, myDad)
                            tmpOrdProgID = tmpOrdProgSysID.ToString
                            myOrdStatus = GetText("oCODE", "s3ORDERPROGRESS", "SYSID=" & tmpOrdProgID, myDad)

                        Else
                            ' With nothing at or below 20, the latest progress above 20 is looked
                            ' up. Only a SYSID equal to cnstDELNOTSIGNED, compared as text, gives
                            ' a status; anything else becomes "No Status".
                            myOrdStatusID = GetLatestProg(ordResult.Fields("ORDERNO").Value.ToString, ">", "20", myDad)
                            tmpOrdProgSysID = GetID("SYSID", "s3ORDERPROGRESS", "oORDER=" & myOrdStatusID.ToString, myDad)
                            If tmpOrdProgSysID.ToString = cnstDELNOTSIGNED Then
                                myOrdStatus = "DELNOTSIGN"
                            Else
                                myOrdStatus = "No Status"
                            End If

                        End If

                        ' Only one of these codes can match, so the order of the checks does not
                        ' affect the result.
                        If myOrdStatus = "DELNOTSIGN" Then
                            myForeColor = Color.White
                            myBackColor = Color.CornflowerBlue
                        End If
                        If myOrdStatus = "DESP" Then
                            myForeColor = Color.White
                            myBackColor = Color.DeepSkyBlue
                        End If
                        If myOrdStatus = "ADEL" Then
                            myForeColor = Color.White
                            myBackColor = Color.LightBlue
                        End If
                        If myOrdStatus = "PICK" Then
                            myForeColor = Color.White
                            myBackColor = Color.Red
                        End If
                        If myOrdStatus = "ASMBLY" Then
                            myForeColor = Color.White
                            myBackColor = Color.Orange
                        End If
                        If myOrdStatus = "PACK" Then
                            myForeColor = Color.White
                            myBackColor = Color.LimeGreen
                        End If
                        If myOrdStatus = "No Status" Then
                            myForeColor = Color.Black
                            myBackColor = Color.MistyRose
                        End If

                        ' The first cell is "SO" plus the order number, for example order 1234
                        ' gives "SO1234". COLOUR holds a packed ARGB integer for the carcass
                        ' cell's background, and a null colour falls back to MistyRose.
                        myCARCValue = "SO"
                        If ordResult.Fields("COLOUR").Value Is DBNull.Value Then
                            myCarcBackColor = Color.MistyRose
                        Else
                            myCarcBackColor = Color.FromArgb(CInt(ordResult.Fields("COLOUR").Value))
                        End If

                        myCARCValue += ordResult.Fields("ORDERNO").Value.ToString
                        myCarcColour = _
                                        FixNull(ordResult.Fields("CARCCOLOUR").Value)
                        myItem = New ListViewItem(myCARCValue)
                        ' With this off, each added cell keeps the colours it is given. The row
                        ' ForeColor and BackColor set below then style only the first cell.
                        myItem.UseItemStyleForSubItems = False
                        myItem.SubItems.Add(myCarcColour, Color.MidnightBlue, myCarcBackColor, myFont)
                        ' Counts are zero-padded to three digits, for example 7 becomes "007", so
                        ' the text-based column sort orders them numerically up to 999.
                        myItem.SubItems.Add(Format(myQty, "000"))
                        ' TAGGEDUNITS goes into a Short. A sum above 32767 would overflow into the
                        ' outer Catch.
                        TaggedCount = ordResult.Fields("TAGGEDUNITS").Value

                        myItem.SubItems.Add(Format(TaggedCount, "000"))      'TAGGED Units

                        If ordResult.Fields("DELDATE").Value Is DBNull.Value Then
                            myItem.SubItems.Add("")

                        Else
                            ' The date value is converted to text implicitly, so its display
                            ' follows the current culture rather than the MM/dd/yyyy format used
                            ' in the filter.
                            myItem.SubItems.Add(ordResult.Fields("DELDATE").Value)
                        End If
                        myItem.SubItems.Add(FixNull(ordResult.Fields("rRANGENAME").Value))


                        myItem.ForeColor = myForeColor
                        myItem.BackColor = myBackColor

                        lviewFactOrders.Items.AddRange(New ListViewItem() {myItem})

                        ' mySelIndex counts only the rows added, so with the worktop filter on,
                        ' the label can show fewer orders than the query returned.
                        mySelIndex += 1
                    End If

                    ordResult.MoveNext()
                Next
                lblOrderCount.Text = " Orders (" & mySelIndex.ToString & ")"


                ' Reselecting by the old index can fall outside the new list. The Catch lets the
                ' refresh finish without a selection in that case.
                If mySelectedIndex >= 0 Then
                    Try
                        lviewFactOrders.Items.Item(mySelectedIndex).Selected = True

                    Catch ex As Exception
                        'Can hapen if the application panel is crossing the day boundary and selecting an order before a min has expired so PopList is being called with note the default now() date
                        'The dtp is not refreshing until some other function refreshes the list

                    End Try
                End If

            Else
                ' An empty result leaves the list cleared and the count at zero.
                lblOrderCount.Text = " Orders (0)"
            End If


            ordResult.Close()
        Catch ex As Exception
            ' The recordset is closed only if it is still open, because the error may occur before
            ' Open succeeds or after the normal Close.
            If ordResult.State = ObjectStateEnum.adStateOpen Then ordResult.Close()
            cMsgBoxOK("Ok", "Error Populating the Factory Order List.", "Error", False, False)
        End Try
    End Sub

    ' Return the quantity of tagged items in current order
    Private Function GetTaggedUnitCount(ByVal myOrderNo As Long) As Short

        ' Applies the same tagged-unit rule as the TAGGEDUNITS subquery in PopList, but for a
        ' single order. It returns 0 when no row matches or when any error occurs, and the Finally
        ' always closes an open recordset.
        Dim TaggedCount As Short = 0
        Dim ITNumRS As Recordset
        Dim strTest As String = ""
        ITNumRS = New Recordset

        Try
            strTest = "SELECT s3ORDERS.SYSID AS ORDERNO, SUM(s3ORDERDETAIL.sQTY) AS QTY " & _
                            "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES " & _
                            "ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN s3ORDERDETAIL " & _
                            "ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM RIGHT OUTER JOIN s3ORDERS " & _
                            "ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID " & _
                            "WHERE (s3STOCKTYPES.sTYPECODE = 1) AND (s3STOCKDESCRIPTION.sTAGGED = 'True') " & _
                            "AND (s3ORDERS.SYSID = " & myOrderNo.ToString & ") GROUP BY s3ORDERS.SYSID"

            ITNumRS.Open(strTest, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If ITNumRS.RecordCount > 0 Then
                TaggedCount = ITNumRS.Fields("QTY").Value
            End If


        Catch ex As Exception

        Finally
            If ITNumRS.State = ObjectStateEnum.adStateOpen Then ITNumRS.Close()
        End Try
        Return TaggedCount
    End Function

    'Returns the latest Progress Status for the order All Items in the order have the same progress status
    Private Function CheckItemStatus(ByVal myOrderNo As Long) As String
        ' Sets one flag per progress value found across the order's detail lines; the later checks
        ' below override earlier ones. Examples: all lines picked gives "Picked" and writes
        ' cnstPICKED. Picked and assembled lines together give "Assembled" with no write.
        ' Despatched and awaiting lines give cnstPARTDESP but return "Awaiting Delivery". Any
        ' delivered-not-signed line always returns "Delivered Not Signed". An order with no lines
        ' returns "No Status".
        Dim myResult As String = ""
        Dim rsStatus As New Recordset
        Dim myStatus As String = "Picked"
        Dim myStatusNotPicked As Boolean = False
        Dim myStatusPicked As Boolean = False
        Dim myStatusASMBLED As Boolean = False
        Dim myStatusPACKED As Boolean = False
        Dim myStatusAWAITDEL As Boolean = False
        Dim myStatusDESP As Boolean = False
        Dim myStatusDELNOTSIGNED As Boolean = False
        myResult = "SELECT * FROM s3ORDERDETAIL WHERE sORDERID=" & myOrderNo.ToString

        ' Unlike the other queries, this Open is not wrapped in Try, so a query error reaches the
        ' caller.
        rsStatus.Open(myResult, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsStatus.RecordCount > 0 Then
            rsStatus.MoveFirst()
            While Not rsStatus.EOF
                ' Every comparison is made between the text forms of the progress value and the
                ' constant.
                If FixNullInt(rsStatus.Fields("sDETPROG").Value).ToString < cnstPICKED Then
                    myStatusNotPicked = True
                End If
                If FixNullInt(rsStatus.Fields("sDETPROG").Value).ToString = cnstPICKED Then
                    myStatusPicked = True
                End If
                If FixNullInt(rsStatus.Fields("sDETPROG").Value).ToString = cnstASSEMBLED Then
                    myStatusASMBLED = True
                End If
                If FixNullInt(rsStatus.Fields("sDETPROG").Value).ToString = cnstPACKED Then
                    myStatusPACKED = True
                End If
                If FixNullInt(rsStatus.Fields("sDETPROG").Value).ToString = cnstAWAITDEL Then
                    myStatusAWAITDEL = True
                End If
                If FixNullInt(rsStatus.Fields("sDETPROG").Value).ToString = cnstDESPATCHED Then
                    myStatusDESP = True
                End If
                If FixNullInt(rsStatus.Fields("sDETPROG").Value).ToString = cnstDELNOTSIGNED Then
                    myStatusDELNOTSIGNED = True
                End If
                rsStatus.MoveNext()
            End While
        End If
        rsStatus.Close()
        ' This runs before the specific cases, so any later matching rule replaces "No Status".
        If Not myStatusPicked And Not myStatusASMBLED And Not myStatusPACKED Then
            myStatus = "No Status"
        End If
        If myStatusPicked = True And myStatusNotPicked = False And myStatusASMBLED = False And myStatusPACKED = False And myStatusAWAITDEL = False And myStatusDESP = False And myStatusDELNOTSIGNED = False Then
            myStatus = "Picked"
            UpdateOrderProgress(cnstPICKED)
        End If

        If myStatusPicked = False And myStatusNotPicked = False And myStatusASMBLED = True And myStatusPACKED = False And myStatusAWAITDEL = False And myStatusDESP = False And myStatusDELNOTSIGNED = False Then
            myStatus = "Assembled"
            UpdateOrderProgress(cnstASSEMBLED)
        End If

        If myStatusPicked = False And myStatusNotPicked = False And myStatusASMBLED = False And myStatusPACKED = True And myStatusAWAITDEL = False And myStatusDESP = False And myStatusDELNOTSIGNED = False Then
            myStatus = "Packed"
            UpdateOrderProgress(cnstPACKED)
        End If

        If myStatusPicked = False And myStatusNotPicked = False And myStatusASMBLED = False And myStatusPACKED = False And myStatusAWAITDEL = True And myStatusDESP = False And myStatusDELNOTSIGNED = False Then
            myStatus = "Awaiting Delivery"
            UpdateOrderProgress(cnstAWAITDEL)
        End If
        If myStatusPicked = False And myStatusNotPicked = False And myStatusASMBLED = False And myStatusPACKED = False And myStatusAWAITDEL = False And myStatusDESP = True And myStatusDELNOTSIGNED = False Then
            myStatus = "Despatched"
            UpdateOrderProgress(cnstDESPATCHED)
        End If
        If myStatusPicked = False And myStatusNotPicked = False And myStatusASMBLED = False And myStatusPACKED = False And myStatusAWAITDEL = False And myStatusDESP = False And myStatusDELNOTSIGNED = True Then
            myStatus = "Delivered Not Signed"
            UpdateOrderProgress(cnstDELNOTSIGNED)
        End If

        ' These mixed cases only change the returned text and do not write progress.
        If myStatusPicked = True And myStatusASMBLED = True And myStatusPACKED = False Then
            myStatus = "Assembled"
        End If
        If myStatusPicked = True And myStatusASMBLED = False And myStatusPACKED = True Then
            myStatus = "Assembled"
        End If

        If myStatusAWAITDEL = True And myStatusDESP = False Then
            myStatus = "Awaiting Delivery"
        End If
        ' When both despatched and awaiting flags are set, progress is written as part-despatched,
        ' but the check at the next despatched-and-awaiting rule then changes the returned text to
        ' "Awaiting Delivery".
        If (myStatusDESP = True And myStatusAWAITDEL = True) Then
            myStatus = "Despatched"
            UpdateOrderProgress(cnstPARTDESP)
        End If


        If (myStatusDESP = True And myStatusPACKED = True) Then
            myStatus = "Despatched"
            UpdateOrderProgress(cnstPARTDESP)
        End If
        If (myStatusDESP = True And myStatusAWAITDEL = True) Then
            myStatus = "Awaiting Delivery"
        End If

        ' This runs last, so a delivered-not-signed line outranks every other combination.
        If (myStatusDELNOTSIGNED = True) Then
            myStatus = "Delivered Not Signed"
        End If
        Return myStatus
    End Function

    'Blindly updates OrderProgress
    Private Sub UpdateOrderProgress(ByVal myProg As String)
        ' The write happens only while the form-level myUpdateOrdProg flag is set, and the flag is
        ' cleared afterwards. Even when several rules call this, one arming writes at most once.
        ' The target row is the form-level myOrderNo, not the order number passed to
        ' CheckItemStatus.
        If myUpdateOrdProg Then
            Dim MySelectQuery As String = ""
            Dim myCommand As New System.Data.OleDb.OleDbCommand
            Dim myconn As frmBellerophon
            myconn = myDad

            Try
                MySelectQuery = "UPDATE s3ORDERS SET ORDPROGRESS=" & myProg & " WHERE " & _
                                         "SYSID=" & myOrderNo.ToString
                myCommand.CommandText = MySelectQuery
                myCommand.Connection = myconn.myOleConnection
                ' ExecuteScalar simply runs the UPDATE, and its return value is ignored. Errors
                ' are swallowed, yet the flag below is still cleared.
                myCommand.ExecuteScalar()

            Catch ex As Exception
            End Try

            ' Reaching despatched also marks the order as no longer in store.
            If myProg = cnstDESPATCHED Then
                UpdateData("s3ORDERS", "INSTORE", "'False'", "SYSID=" & myOrderNo.ToString)
            End If

            myUpdateOrdProg = False
        End If
    End Sub

    ''' <summary>
    ''' The end date is two days after the start, moved past a weekend. Thursday lands on Saturday
    ''' and moves to Monday, Friday lands on Sunday and moves to Monday, and Wednesday stays on
    ''' Friday.
    ''' </summary>
    Private Sub CalcDTPs()
        Dim tmpDate As Date = dtpFrom.Value.AddDays(2)
        If tmpDate.DayOfWeek = DayOfWeek.Saturday Then
            tmpDate = tmpDate.AddDays(2)
        End If
        If tmpDate.DayOfWeek = DayOfWeek.Sunday Then
            tmpDate = tmpDate.AddDays(1)
        End If
        dtpTo.Value = tmpDate
    End Sub

    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        ' PopList runs on the UI thread, so the button is disabled and repainted with Update
        ' beforehand; otherwise its new text would not show while the query blocks.
        Cursor.Current = Cursors.WaitCursor
        btnRefreshList.Enabled = False
        btnRefreshList.Text = "Generating List..."
        btnRefreshList.Update()
        Dim myOT As String = ""
        If cboxOrdType.Text = "ALL" Then
            myOT = ""
        Else
            ' Single quotes in combo text are doubled so the value stays inside its SQL string
            ' literal.
            myOT = "AND s3ORDERTYPELEVEL3.lDESC='" & cboxOrdType.Text.Replace("'", "''") & "' "
        End If
        If cboxMainType.Text = "ALL" Then
            ' Only the date part of each picker goes into the filter, in MM/dd/yyyy form.
            PopList(myOT, "", "AND (s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') ", "")
        Else
            PopList(myOT, "", "AND (s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') ", "AND s3ORDERTYPELEVEL1.lDESC='" & cboxMainType.Text.Replace("'", "''") & "'")
        End If
        btnRefreshList.Enabled = True
        btnRefreshList.Text = "Refresh List"
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lviewFactOrders_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewFactOrders.ColumnClick
        ' A new column starts ascending, and a repeat click on the same column flips the
        ' direction.
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            lviewFactOrders.Sorting = SortOrder.Ascending
        Else
            ' Reverse the current sort direction for this column.
            If (lviewFactOrders.Sorting = SortOrder.Ascending) Then
                lviewFactOrders.Sorting = SortOrder.Descending
            Else
                lviewFactOrders.Sorting = SortOrder.Ascending
            End If
        End If

        ' Perform the sort with these new sort options.
        lviewFactOrders.Sort()
        ' Assigning ListViewItemSorter makes the control sort again with the new comparer, so this
        ' assignment decides the final order, not the Sort call before it.
        lviewFactOrders.ListViewItemSorter = New ListViewItemComparer(e.Column, lviewFactOrders.Sorting)

    End Sub

    ''' <summary>
    ''' Works like the column-click handler but on any list view, and a new column starts descending
    ''' instead of ascending. It shares sortColumn with the handler.
    ''' </summary>
    Private Sub SortListView(ByRef myListView As ListView, ByRef MyCol As Short)
        If MyCol <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = MyCol
            ' Set the sort order to descending by default.
            myListView.Sorting = SortOrder.Descending
        Else
            ' Reverse the current sort direction for this column.
            If (myListView.Sorting = SortOrder.Descending) Then
                myListView.Sorting = SortOrder.Ascending
            Else
                myListView.Sorting = SortOrder.Descending
            End If
        End If

        ' Perform the sort with these new sort options.
        myListView.Sort()
        ' As in the click handler, assigning the comparer triggers the sort that fixes the final
        ' order.
        myListView.ListViewItemSorter = New ListViewItemComparer(MyCol, myListView.Sorting)

    End Sub

End Class
