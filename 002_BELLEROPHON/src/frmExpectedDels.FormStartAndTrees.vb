' Builds a week view of expected purchase-order deliveries, with one tree view per day from Monday
' to Sunday, each listing suppliers with ordered POs due that day and their POs beneath them.
' FormStart moves the start date back to the Monday of the current week. Then ChangeLabelDates
' writes the seven day labels, and PopTreeViews passes each label's text to PopTrees, which
' queries the database and builds the nodes. The back and forward buttons shift the class-level
' start date by seven days and repeat those two calls. PopTrees colours and filters each PO node
' using the order-type combo box, the three check boxes and several small query helpers.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Object
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class frmExpectedDels
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each cleanup step has its own Try with an empty Catch, so a failure clearing the mymum flag
    ''' still lets DelUserScreen run, and neither error reaches the caller.
    ''' </summary>
    Private Sub frmExpectedDels_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bExpectedDels = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Wired to the form's Load event rather than Activated, so Skin runs once when the form first
    ''' loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Public Sub FormStart()
        Dim myCont As Control
        ' The panel is hidden while its child panels are resized. Every child Panel whose Tag is
        ' not 1 gets a fifth of pSched's width, so a 1000-pixel pSched gives 200-pixel day panels.
        Me.pSched.Visible = False
        For Each myCont In Me.pSched.Controls
            If TypeOf (myCont) Is Panel Then
                If myCont.Tag <> 1 Then
                    myCont.Width = Me.pSched.Width / 5
                End If
            End If
        Next
        Me.pSched.Visible = True
        ' myDelOff is the number of days since Monday, and Monday leaves it at 0. On a Thursday it
        ' is 3, so three days are subtracted to reach that week's Monday. The time of day from Now
        ' is kept in myStartDate until ChangeLabelDates formats it away.
        Dim myDelOff As Short
        myStartDate = Now
        myDelOff = 0
        If myStartDate.DayOfWeek = DayOfWeek.Tuesday Then
            myDelOff = 1
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Wednesday Then
            myDelOff = 2
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Thursday Then
            myDelOff = 3
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Friday Then
            myDelOff = 4
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Saturday Then
            myDelOff = 5
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Sunday Then
            myDelOff = 6
        End If
        myStartDate = myStartDate.AddDays(-myDelOff)
        ' myDefDate keeps the opening Monday, while the back and forward buttons below move only
        ' myStartDate.
        myDefDate = myStartDate
        Me.lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")
        ChangeLabelDates()
        PopTreeViews()
        ' The pOpts height is captured after the trees are filled and stored in a class-level
        ' field.
        myTopPanelHeight = Me.pOpts.Height
        txtFindSO.Focus()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Moving by whole weeks keeps myStartDate on a Monday, so the seven labels stay in
        ' Monday-to-Sunday order.
        myStartDate = myStartDate.AddDays(-7)
        Me.lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")
        ChangeLabelDates()
        PopTreeViews()
    End Sub

    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        myStartDate = myStartDate.AddDays(7)
        Me.lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")
        ChangeLabelDates()
        PopTreeViews()
    End Sub


    ''' <summary>
    ''' The round trip through Format to a dd/MM/yyyy string and back into a Date drops the time of
    ''' day. The seven labels are then filled with consecutive days, and their text is what
    ''' PopTreeViews later reads as each tree's date.
    ''' </summary>
    Private Sub ChangeLabelDates()
        Dim myFirstDay As Date
        myFirstDay = (Format(myStartDate, ("dd/MM/yyyy")))
        SetLabelCol(Me.Label1)
        Me.lblMonDate.Text = myFirstDay
        Me.lblTueDate.Text = myFirstDay.AddDays(1)
        Me.lblWedDate.Text = myFirstDay.AddDays(2)
        Me.lblThuDate.Text = myFirstDay.AddDays(3)
        Me.lblFriDate.Text = myFirstDay.AddDays(4)
        Me.lblSatDate.Text = myFirstDay.AddDays(5)
        Me.lblSunDate.Text = myFirstDay.AddDays(6)

        ' Each label is compared as text with today's date in dd/MM/yyyy form. The matching day is
        ' shown in yellow and the others in LightGoldenrodYellow, so after moving to another week
        ' no label is yellow.
        If Me.lblMonDate.Text = Format(Now, "dd/MM/yyyy") Then
            Me.lblMonDate.BackColor = Color.Yellow
        Else
            Me.lblMonDate.BackColor = Color.LightGoldenrodYellow
        End If
        If Me.lblTueDate.Text = Format(Now, "dd/MM/yyyy") Then
            Me.lblTueDate.BackColor = Color.Yellow
        Else
            Me.lblTueDate.BackColor = Color.LightGoldenrodYellow
        End If
        If Me.lblWedDate.Text = Format(Now, "dd/MM/yyyy") Then
            Me.lblWedDate.BackColor = Color.Yellow
        Else
            Me.lblWedDate.BackColor = Color.LightGoldenrodYellow
        End If
        If Me.lblThuDate.Text = Format(Now, "dd/MM/yyyy") Then
            Me.lblThuDate.BackColor = Color.Yellow
        Else
            Me.lblThuDate.BackColor = Color.LightGoldenrodYellow
        End If
        If Me.lblFriDate.Text = Format(Now, "dd/MM/yyyy") Then
            Me.lblFriDate.BackColor = Color.Yellow
        Else
            Me.lblFriDate.BackColor = Color.LightGoldenrodYellow
        End If
        If Me.lblSatDate.Text = Format(Now, "dd/MM/yyyy") Then
            Me.lblSatDate.BackColor = Color.Yellow
        Else
            Me.lblSatDate.BackColor = Color.LightGoldenrodYellow
        End If
        If Me.lblSunDate.Text = Format(Now, "dd/MM/yyyy") Then
            Me.lblSunDate.BackColor = Color.Yellow
        Else
            Me.lblSunDate.BackColor = Color.LightGoldenrodYellow
        End If

    End Sub
    ''' <summary>
    ''' Shows a wait cursor while all seven trees are rebuilt from their labels' dates. It then
    ''' resets the selected day, current tree view, route fields and node count, because the nodes
    ''' any earlier selection referred to have just been cleared.
    ''' </summary>
    Private Sub PopTreeViews()
        Cursor.Current = Cursors.WaitCursor
        PopTrees(tvMon, Me.lblMonDate.Text)
        PopTrees(tvTue, Me.lblTueDate.Text)
        PopTrees(tvWed, Me.lblWedDate.Text)
        PopTrees(tvThu, Me.lblThuDate.Text)
        PopTrees(tvFri, Me.lblFriDate.Text)
        PopTrees(tvSat, Me.lblSatDate.Text)
        PopTrees(tvSun, Me.lblSunDate.Text)
        txtSelDay.Text = ""
        myCurTreeView = Nothing
        Me.txtSelRoute.Text = ""
        Me.lblROUTEID.Text = "0"
        Me.lblNodeCount.Text = "0"
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Rebuilds one day's tree. The top level holds suppliers with ordered POs due on myDelDate,
    ''' either by the PO's requested date or by a line's expected date. Each PO that passes the
    ''' combo and check-box filters is added under its supplier, coloured by order type and status,
    ''' and then given its items by GetItems.
    ''' </summary>
    Private Sub PopTrees(ByVal myTV As TreeView, ByVal myDelDate As Date)

        Dim strSQL As String = ""
        Dim rsD, rsO As New Recordset
        Dim myNode, mySN, myPoNode As New TreeNode
        Dim myFirstNode As TreeNode = Nothing
        Dim firstFound As Boolean = False
        Dim i As Integer
        Dim myOrdNo As Long
        Dim myAlfaNum, myNumOrds As String
        Dim j As Char
        Dim bProceed As Boolean = True
        Dim bApplOK, bStockOK, bToOrdOK As Boolean
        bApplOK = False
        bStockOK = False
        bToOrdOK = False
        Dim myPOOrdType As String = ""
        'get all suppliers with delivery due on this date.
        strSQL = "SELECT DISTINCT ISNULL(s3SUPPLIERS.sCOMPANYNAME,'NOT FOUND') AS SUPPNAME, s3POMAIN.pSUPPNAME AS ID "
        strSQL = strSQL & "FROM s3POMAIN LEFT OUTER JOIN "
        strSQL = strSQL & "s3POLINE ON s3POMAIN.pPONO = s3POLINE.pPONO LEFT OUTER JOIN "
        strSQL = strSQL & "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID "
        ' AND binds tighter than OR, so the filter reads (PO requested date matches AND ordered)
        ' OR (line expected date matches AND ordered). Dates are written as MM/dd/yyyy literals,
        ' and DISTINCT collapses the joined line rows to one row per supplier.
        strSQL = strSQL & "WHERE (s3POMAIN.pREQDELDATE = '" & Format(myDelDate, "MM/dd/yyyy") & "') AND (s3POMAIN.pORDERED = 'Y') OR "
        strSQL = strSQL & "(s3POLINE.pEXPDELDATE = '" & Format(myDelDate, "MM/dd/yyyy") & "') AND (s3POMAIN.pORDERED = 'Y') "
        strSQL = strSQL & "ORDER BY SUPPNAME"
        ' A keyset cursor is used so that RecordCount returns a real count for the test below.
        rsD.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        ' The tree is cleared before the count test, so a day with no suppliers ends up empty
        ' rather than keeping the previous week's nodes.
        myTV.Nodes.Clear()
        If rsD.RecordCount > 0 Then
            rsD.MoveFirst()
            While Not rsD.EOF
                myNode = GetNewNode()
                myNode.ImageIndex = 4
                ' The supplier node's Tag holds the supplier ID from pSUPPNAME. Its text is the
                ' company name, or 'NOT FOUND' when the supplier row is missing.
                myNode.Tag = rsD.Fields("ID").Value
                myNode.Text = rsD.Fields("SUPPNAME").Value
                myTV.Nodes.Add(myNode)
                ' The first supplier node is remembered so the tree can scroll to it after
                ' filling.
                If Not firstFound Then
                    firstFound = True
                    myFirstNode = myNode
                End If
                'now run through the pos per supplier
                rsO = GetPOsForSupp(rsD.Fields("ID").Value.ToString, myDelDate)
                ' The PO query also excludes direct-delivery POs, so a supplier listed by the
                ' outer query can end up with no PO children.
                If rsO.RecordCount > 0 Then
                    rsO.MoveFirst()
                    While Not rsO.EOF
                        myPoNode = GetNewNode()

                        myPoNode.ImageIndex = 1
                        myAlfaNum = ""
                        i = 0
                        myOrdNo = 0
                        j = ""
                        ' ORDNO is the supplier reference, which the query turns into an empty
                        ' string when null. Only its digits are kept, so a reference like "AB12-3"
                        ' gives "123".
                        myNumOrds = rsO.Fields("ORDNO").Value
                        For i = 1 To myNumOrds.Length
                            j = Mid(myNumOrds, i, 1)
                            If Char.IsNumber(j) Then
                                myAlfaNum = myAlfaNum & j
                            End If
                        Next
                        ' The digit string is used as an order-type ID. GetOrdType returns
                        ' "UNKNOWN" for an empty or non-numeric ID and when no matching row
                        ' exists.
                        If myAlfaNum <> "" Then
                            myPOOrdType = GetOrdType(myAlfaNum)
                        Else
                            ' With no digits in the reference, the type comes from the first
                            ' collation order number returned for the PO. GetOrdType returns
                            ' "UNKNOWN" when nothing matches.
                            myPOOrdType = GetOrdType(GetPOCollationOrds(rsO.Fields("pPONO").Value))
                        End If
                        ' Base colour by order type: green for NORMAL, red for SERVICE, black
                        ' otherwise. Later status checks can override it.
                        If myPOOrdType = "NORMAL" Then
                            myPoNode.ForeColor = Color.Green
                        ElseIf myPOOrdType = "SERVICE" Then
                            myPoNode.ForeColor = Color.Red
                        Else
                            myPoNode.ForeColor = Color.Black
                        End If
                        ' "ALL" in the combo lets every type through; otherwise the PO's type text
                        ' must equal the combo text exactly.
                        If Me.cboxOrdType.Text = "ALL" Then
                            bProceed = True
                        Else
                            If Me.cboxOrdType.Text = myPOOrdType Then
                                bProceed = True
                            Else
                                bProceed = False
                            End If
                        End If
                        ' The check-box tests run only for POs that passed the order-type filter,
                        ' and each ticked box sets bProceed from its own query.
                        If bProceed Then
                            If chkboxAppl.Checked Then
                                bApplOK = DoApplCheck(rsO.Fields("pPONO").Value.ToString)
                                If bApplOK Then
                                    bProceed = True
                                Else
                                    bProceed = False
                                End If
                            End If

                            If chkboxStock.Checked Then
                                bStockOK = DoStockCheck(rsO.Fields("pPONO").Value.ToString)
                                If bStockOK Then
                                    bProceed = True
                                Else
                                    bProceed = False
                                End If
                            End If
                            If chkboxBought.Checked Then
                                bToOrdOK = DoToOrderCheck(rsO.Fields("pPONO").Value.ToString)
                                If bToOrdOK Then
                                    bProceed = True
                                Else
                                    bProceed = False
                                End If
                            End If
                        End If

                        If bProceed = True Then
                            ' For today or a later date, the node keeps the tree's background. For
                            ' a past date, it turns silver while any line of the PO has a status
                            ' other than REC.
                            If myDelDate >= Format(Now, "dd/MM/yyyy") Then
                                myPoNode.BackColor = myTV.BackColor
                            Else
                                If CondRecordCount(myDad, "s3POLINE", "pPONO=" & rsO.Fields("pPONO").Value.ToString & " AND pSTATUS <> 'REC'") > 0 Then
                                    myPoNode.BackColor = Color.Silver
                                Else
                                    myPoNode.BackColor = myTV.BackColor
                                End If
                            End If
                            ' The colour overrides apply in order, so the last one that matches
                            ' wins. A PO with overdue lines turns blue, one with any RECUN line
                            ' turns purple, and a past-date line expected on this day shows red on
                            ' black.
                            If rsO.Fields("OVERDUE").Value > 0 Then myPoNode.ForeColor = Color.Blue

                            If CondRecordCount(myDad, "s3POLINE", "pPONO=" & rsO.Fields("pPONO").Value.ToString & " AND pSTATUS = 'RECUN'") > 0 Then myPoNode.ForeColor = Color.Purple


                            If CondRecordCount(myDad, "s3POLINE", "pPONO=" & rsO.Fields("pPONO").Value.ToString & " AND pPASTDELDATE='True' AND pEXPDELDATE='" & Format(myDelDate, "MM/dd/yyyy") & "'") > 0 Then
                                myPoNode.BackColor = Color.Black
                                myPoNode.ForeColor = Color.Red
                            End If

                            ' The node text is the PO number followed by either the continuous
                            ' marker or the supplier reference. The Tag keeps only the PO number
                            ' as a string, and the tooltip shows the extracted digits.
                            If IsContinuous(rsO.Fields("pPONO").Value.ToString) Then
                                myPoNode.Text = rsO.Fields("pPONO").Value.ToString & " - *CONTINUOUS PO*"
                            Else
                                myPoNode.Text = rsO.Fields("pPONO").Value.ToString & " - " & rsO.Fields("ORDNO").Value.ToString
                            End If
                            myPoNode.Tag = rsO.Fields("pPONO").Value.ToString
                            myPoNode.ToolTipText = myAlfaNum
                            myNode.Nodes.Add(myPoNode)
                            GetItems(myPoNode, myDelDate)
                            ' A supplier node is expanded only once at least one of its POs has
                            ' been added.
                            myNode.Expand()
                        End If

                        rsO.MoveNext()
                    End While
                End If
                rsO.Close()
                rsD.MoveNext()
            End While
        End If
        ' myFirstNode is still Nothing when no supplier was found. The resulting exception from
        ' EnsureVisible is caught and ignored.
        Try
            myFirstNode.EnsureVisible()
        Catch ex As Exception

        End Try

        rsD.Close()
    End Sub

    ''' <summary>
    ''' Returns the first ORDNO found in the collation table for the PO, or an empty string when
    ''' there is none, which GetOrdType then reports as "UNKNOWN".
    ''' </summary>
    Private Function GetPOCollationOrds(ByVal myPONum As Long) As String
        Dim rs As New Recordset
        Dim strSQL As String
        Dim numOrds As String = ""
        strSQL = "SELECT DISTINCT ORDNO FROM s3POCOLLATION WHERE POID=" & myPONum.ToString
        rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                If numOrds = "" Then numOrds = rs.Fields("ORDNO").Value.ToString
                rs.MoveNext()
            Loop
        End If
        rs.Close()
        GetPOCollationOrds = numOrds

    End Function
    ''' <summary>
    ''' Returns a fresh TreeNode on each call, so each loop iteration adds a distinct node instead
    ''' of reusing the instance created by the Dim As New declarations.
    ''' </summary>
    Private Function GetNewNode() As TreeNode
        Dim myNode As New TreeNode
        GetNewNode = myNode
    End Function
    ''' <summary>
    ''' Returns the open recordset, and the caller must close it, as PopTrees does after its loop.
    ''' Both OR branches require the supplier, an ordered PO and a direct-delivery flag that is null
    ''' or False. OVERDUE is a per-PO count of lines flagged overdue, and rows are sorted by
    ''' supplier reference.
    ''' </summary>
    Private Function GetPOsForSupp(ByVal mySuppID As String, ByVal myDate As Date) As Recordset
        Dim rs As New Recordset
        Dim strSQL As String = ""
        strSQL = "SELECT DISTINCT s3POMAIN.SYSID, s3POMAIN.pPONO, s3POMAIN.pREQDELDATE, s3SUPPLIERS.sCOMPANYNAME AS SUPPNAME, "
        strSQL = strSQL & "s3POMAIN.pSUPPNAME AS SUPPID, ISNULL(s3POMAIN.pSUPPREF,'') AS ORDNO, s3POMAIN.pORDERED, "
        strSQL = strSQL & "(SELECT COUNT(SYSID) AS OVERDUE "
        strSQL = strSQL & "FROM s3POLINE "
        strSQL = strSQL & "WHERE (pOVERDUE = 'True') AND (pPONO = s3POMAIN.pPONO)) AS OVERDUE "
        strSQL = strSQL & "FROM  s3POMAIN LEFT OUTER JOIN "
        strSQL = strSQL & "s3POLINE ON s3POMAIN.pPONO = s3POLINE.pPONO LEFT OUTER JOIN "
        strSQL = strSQL & "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID "
        strSQL = strSQL & "WHERE (s3POMAIN.pREQDELDATE = '" & Format(myDate, "MM/dd/yyyy") & "') AND (s3POMAIN.pSUPPNAME = " & mySuppID & ") AND (s3POMAIN.pORDERED = 'Y') " & _
        "AND (ISNULL(s3POMAIN.pDIRECTDEL,'False')='False') OR "
        strSQL = strSQL & "(s3POMAIN.pSUPPNAME = " & mySuppID & ") AND (s3POMAIN.pORDERED = 'Y') AND (s3POLINE.pEXPDELDATE = '" & Format(myDate, "MM/dd/yyyy") & "') AND " & _
        "(ISNULL(s3POMAIN.pDIRECTDEL,'False')='False') "
        strSQL = strSQL & "ORDER BY ORDNO"
        rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        GetPOsForSupp = rs

    End Function
    Private Function GetOrdType(ByVal myOrdNo As String) As String
        GetOrdType = "UNKNOWN"
        Dim strSQL As String = ""
        Dim rs As New Recordset
        Dim myOrdTypeID As Long = 0
        ' Rejecting empty and non-digit input here keeps anything but a plain number out of the
        ' concatenated SQL below.
        If myOrdNo = "" OrElse Not myOrdNo.All(AddressOf Char.IsDigit) Then Exit Function
        Try
            ' Looks up the PO's level-3 type ID, then that level's description text. Any error is
            ' swallowed and leaves the result "UNKNOWN".
            strSQL = "SELECT sLEVEL3 FROM s3ORDERTYPE WHERE sORDID=" & myOrdNo
            rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rs.RecordCount > 0 Then
                myOrdTypeID = FixNullInt(rs.Fields("sLEVEL3").Value)
                GetOrdType = GetText("lDESC", "s3ORDERTYPELEVEL3", "SYSID=" & myOrdTypeID.ToString, myDad)
            End If
            rs.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' For each line of the PO, a correlated subquery counts linked stock types with type code 15
    ''' or 16, joined through range costing and stock description. The function returns True at the
    ''' first line with a non-zero count, and False when the PO has no lines or none match.
    ''' </summary>
    Private Function DoApplCheck(ByVal myPONO As String) As Boolean
        Dim strSQL As String = ""
        Dim rs As New Recordset
        DoApplCheck = False
        strSQL = "SELECT pSTOCKCRANGECOSTID, "
        strSQL = strSQL & "(SELECT COUNT(s3STOCKTYPES.sTYPECODE) AS expr1 "
        strSQL = strSQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        strSQL = strSQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        strSQL = strSQL & "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID "
        strSQL = strSQL & "WHERE (s3STOCKRANGECOSTING.SYSID = s3POLINE.pSTOCKCRANGECOSTID) AND (s3STOCKTYPES.sTYPECODE = 15 OR "
        strSQL = strSQL & "s3STOCKTYPES.sTYPECODE = 16)) AS COUNT, pPONO "
        strSQL = strSQL & "FROM s3POLINE "
        strSQL = strSQL & "WHERE (pPONO = " & myPONO & ")"
        rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF

                If FixNullInt(rs.Fields("COUNT").Value) > 0 Then
                    DoApplCheck = True
                    Exit Do
                End If
                rs.MoveNext()
            Loop
        End If
        rs.Close()

    End Function

    ''' <summary>
    ''' Returns True when any line of the PO links to a stock range level with sMIN above 1. The
    ''' WHERE clause already applies that filter, so any returned row gives True.
    ''' </summary>
    Private Function DoStockCheck(ByVal myPONO As String) As Boolean
        Dim strSQL As String = ""
        Dim rs As New Recordset
        DoStockCheck = False
        strSQL = "SELECT s3POLINE.SYSID, s3POLINE.pPONO, s3POLINE.pCODE, s3POLINE.pQTY, s3STOCKRANGELEVELS.sMIN "
        strSQL = strSQL & "FROM s3STOCKRANGELEVELS RIGHT OUTER JOIN "
        strSQL = strSQL & "s3STOCKRANGECOSTING ON s3STOCKRANGELEVELS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        strSQL = strSQL & "s3STOCKRANGELEVELS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID RIGHT OUTER JOIN "
        strSQL = strSQL & "s3POLINE ON s3STOCKRANGECOSTING.SYSID = s3POLINE.pSTOCKCRANGECOSTID "
        strSQL = strSQL & "WHERE (pPONO = " & myPONO & ") AND (s3STOCKRANGELEVELS.sMIN > 1)"
        rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF

                If FixNullInt(rs.Fields("sMIN").Value) > 1 Then
                    DoStockCheck = True
                    Exit Do
                End If
                rs.MoveNext()
            Loop
        End If
        rs.Close()

    End Function
    ''' <summary>
    ''' Returns True when at least one line links to a range level with sMIN of 1 or less and a
    ''' stock type code other than 15 or 16. Because the WHERE clause tests outer-joined columns,
    ''' lines with no matching level or type rows drop out.
    ''' </summary>
    Private Function DoToOrderCheck(ByVal myPONO As String) As Boolean
        Dim strSQL As String = ""
        Dim rs As New Recordset
        DoToOrderCheck = False
        strSQL = "SELECT s3POLINE.SYSID, s3POLINE.pPONO, s3POLINE.pCODE, s3POLINE.pQTY, s3STOCKRANGELEVELS.sMIN "
        strSQL = strSQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        strSQL = strSQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        strSQL = strSQL & "s3STOCKRANGELEVELS ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGELEVELS.sSTOCKID RIGHT OUTER JOIN "
        strSQL = strSQL & "s3STOCKRANGECOSTING ON s3STOCKRANGELEVELS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        strSQL = strSQL & "s3STOCKRANGELEVELS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID RIGHT OUTER JOIN "
        strSQL = strSQL & "s3POLINE ON s3STOCKRANGECOSTING.SYSID = s3POLINE.pSTOCKCRANGECOSTID "
        strSQL = strSQL & "WHERE (pPONO = " & myPONO & ") AND (s3STOCKRANGELEVELS.sMIN <= 1) AND (s3STOCKTYPES.sTYPECODE <> 15) AND "
        strSQL = strSQL & "(s3STOCKTYPES.sTYPECODE <> 16)"
        rs.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rs.RecordCount > 0 Then
            DoToOrderCheck = True
        End If
        rs.Close()

    End Function

    ''' <summary>
    ''' Before a node's check state changes, its children and grandchildren are set to the opposite
    ''' of its current state, which is the state it is about to take. Grandchildren whose Tag is 0
    ''' are left unchanged.
    ''' </summary>
    Private Sub BeforeTreeViewCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvMon.BeforeCheck, tvSun.BeforeCheck, tvSat.BeforeCheck, tvFri.BeforeCheck, tvThu.BeforeCheck, tvWed.BeforeCheck, tvTue.BeforeCheck
        Dim myNode, myNode1 As TreeNode
        For Each myNode In e.Node.Nodes
            For Each myNode1 In myNode.Nodes
                If myNode1.Tag <> 0 Then myNode1.Checked = Not (e.Node.Checked)
            Next
            myNode.Checked = Not (e.Node.Checked)
        Next
    End Sub

    Private Sub BeforeNodeExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvMon.BeforeExpand, tvSun.BeforeExpand, tvSat.BeforeExpand, tvFri.BeforeExpand, tvThu.BeforeExpand, tvWed.BeforeExpand, tvTue.BeforeExpand

    End Sub
    ''' <summary>
    ''' True when the PO's pCONTINUOUS flag, read through GetBool, is set.
    ''' </summary>
    Private Function IsContinuous(ByVal myPONo As String) As Boolean
        IsContinuous = False
        IsContinuous = GetBool("pCONTINUOUS", "s3POMAIN", "pPONO=" & myPONo, myDad)

    End Function
End Class
