' Builds a list of live orders for a delivery-date window and order-type filter, and fills four
' work-route lists (veneer, mullion, specials, spray shop), each with an outstanding view and a
' done-on-a-date view. FormStart fills the order-type combo, sets the date window through
' CalcDTPs, and then calls PopList and each Refresh*List method. All filters are passed around as
' SQL fragments that are appended to fixed WHERE clauses. The refresh button and the order-number
' box rebuild these fragments from the controls. GetVeneers inserts one VENEER row into s3FOROUTES
' per matching order line, records the line IDs in arrORDLINEIDS, and redraws the outstanding
' veneer list.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports BELLEROPHON.s3GBCode
Imports ADODB
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraReports.UI

Partial Public Class frmMulVan
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Form whose bMulVan flag is cleared when this form is disposed.
    ''' </summary>
    Public mymum As frmBellerophon
    ''' <summary>
    ''' Supplies myConnection for every query here and is passed to DelUserScreen and GetNewSeed, so
    ''' it must be set before FormStart runs.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Grows by one element per veneer line found in GetVeneers, which reads GetUpperBound(0), so
    ''' the array must already be dimensioned before that call.
    ''' </summary>
    Private arrORDLINEIDS() As ORDLINEIDS
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Each route type has a pending list (STATUS 0 or 1) and a done list (STATUS 2) filtered by
    ''' DATEDONE from its paired date picker.
    ''' </summary>
    Friend WithEvents lvVen As System.Windows.Forms.ListView
    Friend WithEvents lvMull As System.Windows.Forms.ListView
    Friend WithEvents lvSpecials As System.Windows.Forms.ListView
    Friend WithEvents lvSpray As System.Windows.Forms.ListView
    Friend WithEvents lvVenDone As System.Windows.Forms.ListView
    Friend WithEvents dtpVen As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvSprayDone As System.Windows.Forms.ListView
    Friend WithEvents dtpSpray As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvSpecialsDone As System.Windows.Forms.ListView
    Friend WithEvents dtpSpecials As System.Windows.Forms.DateTimePicker
    Friend WithEvents lvMullDone As System.Windows.Forms.ListView
    Friend WithEvents dtpMullions As System.Windows.Forms.DateTimePicker
#End Region
    ''' <summary>
    ''' Each clean-up step has its own Try so that a failure clearing the parent flag does not skip
    ''' DelUserScreen; all errors are swallowed.
    ''' </summary>
    Private Sub frmMulVan_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bMulVan = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Despite its name, this handles Load and applies the skin once.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Skin(Me)
    End Sub
    Private Sub pMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pMain.Paint

    End Sub


    ''' <summary>
    ''' The order of steps matters: the combo must be filled and its first item selected before
    ''' PopList reads cboxOrdType.Text, and dtpFrom must be set before CalcDTPs derives dtpTo.
    ''' Items(0) throws if s3ORDERTYPELEVEL3 has no rows.
    ''' </summary>
    Public Sub FormStart()
        PopOrdType(Me.cboxOrdType)
        cboxOrdType.Text = cboxOrdType.Items(0)
        Me.dtpFrom.Value = Now

        CalcDTPs()
        ' Single quotes are doubled so the type text stays inside its SQL literal; dates are sent
        ' as MM/dd/yyyy strings.
        Me.PopList("AND s3ORDERTYPELEVEL3.lDESC='" & Replace(cboxOrdType.Text, "'", "''") & "' ", "", "AND (s3ORDERINFO.sACTDATE >= '" & Format$(Me.dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format$(Me.dtpTo.Value, "MM/dd/yyyy") & "') ", "")

        RefreshVeneerList(Me.lvVen, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        ' Each done-list picker is set to today before the query that reads it is built.
        dtpVen.Value = Now
        RefreshVeneerList(Me.lvVenDone, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format$(Me.dtpVen.Value, "MM/dd/yyyy") & "')")

        RefreshMullionList(Me.lvMull, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        dtpMullions.Value = Now
        RefreshMullionList(Me.lvMullDone, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format$(Me.dtpMullions.Value, "MM/dd/yyyy") & "')")

        RefreshSpecialList(Me.lvSpecials, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        dtpSpecials.Value = Now
        RefreshSpecialList(Me.lvSpecialsDone, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format$(Me.dtpSpecials.Value, "MM/dd/yyyy") & "')")

        RefreshSprayList(Me.lvSpray, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        dtpSpray.Value = Now
        RefreshSprayList(Me.lvSprayDone, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format$(Me.dtpSpray.Value, "MM/dd/yyyy") & "')")

    End Sub
    ''' <summary>
    ''' Sets To two days after From, pushed past a weekend to Monday. Example: Thursday becomes
    ''' Saturday, then Monday; Friday becomes Sunday, then Monday; Wednesday stays Friday. After the
    ''' Saturday shift the date is already Monday, so the Sunday test does not fire again.
    ''' </summary>
    Private Sub CalcDTPs()
        Dim tmpDate As Date
        tmpDate = Me.dtpFrom.Value.AddDays(2)
        If tmpDate.DayOfWeek = DayOfWeek.Saturday Then
            tmpDate = tmpDate.AddDays(2)
        End If
        If tmpDate.DayOfWeek = DayOfWeek.Sunday Then
            tmpDate = tmpDate.AddDays(1)
        End If
        ' Assigning here raises dtpTo_ValueChanged, which would clamp the value to From; the
        ' derived date is always later, so it is kept.
        Me.dtpTo.Value = tmpDate
    End Sub
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnRefreshList.PerformClick()
        End If
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged

        ' Keeps From no later than To; the reassignment re-raises this event, but the second time
        ' the test is false.
        If DateTime.Compare(Me.dtpFrom.Value, Me.dtpTo.Value) > 0 Then
            Me.dtpFrom.Value = Me.dtpTo.Value
        End If

    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnRefreshList.PerformClick()
        End If
    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Mirrors dtpFrom_ValueChanged, so To can never be set earlier than From.
        If DateTime.Compare(Me.dtpTo.Value, Me.dtpFrom.Value) < 0 Then
            Me.dtpTo.Value = Me.dtpFrom.Value
        End If

    End Sub

    ''' <summary>
    ''' Reloaded on every drop-down, so newly added main types appear without reopening the form.
    ''' </summary>
    Private Sub cboxMainType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxMainType.DropDown
        PopMainOrdType(Me.cboxMainType)
    End Sub
    ''' <summary>
    ''' Lists the level-1 types with "ALL" first; "ALL" is added only when the table has rows.
    ''' btnRefreshList_Click treats "ALL" as no main-type filter. A keyset cursor is used so
    ''' RecordCount is a real count that can bound the loop.
    ''' </summary>
    Private Sub PopMainOrdType(ByRef myComboBox As ComboBox)
        Dim myTitleQuery As String
        Dim myADORec As ADODB.Recordset
        Dim myIndex As Short
        Try
            myTitleQuery = ""
            myADORec = New ADODB.Recordset
            myIndex = 0

            myTitleQuery = "SELECT * FROM s3ORDERTYPELEVEL1"

            myADORec.Open(myTitleQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            myComboBox.Items.Clear()
            If myADORec.RecordCount > 0 Then
                myADORec.MoveFirst()
                myComboBox.Items.Add("ALL")
                ' myIndex is a Short, so the loop bound is limited to 32767 rows.
                For myIndex = 1 To myADORec.RecordCount
                    myComboBox.Items.Add(myADORec.Fields("lDESC").Value)
                    myADORec.MoveNext()
                Next
            End If
            myADORec.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Main Order Types.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Together with the KeyPress handler, this suppresses keyboard input so the value can only
    ''' come from the list.
    ''' </summary>
    Private Sub cboxMainType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxMainType.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxMainType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxMainType.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxMainType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxMainType.SelectedIndexChanged
    End Sub

    Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown
        ' sender is the combo itself and is passed on to be refilled.
        PopOrdType(sender)
    End Sub

    Private Sub cboxOrdType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxOrdType.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxOrdType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Unlike PopMainOrdType, this has no "ALL" entry and no Try, so a query error reaches the
    ''' caller, FormStart included.
    ''' </summary>
    Private Sub PopOrdType(ByRef myComboBox As ComboBox)
        Dim myTitleQuery As String
        Dim myADORec As ADODB.Recordset
        Dim myIndex As Short
        myTitleQuery = ""
        myADORec = New ADODB.Recordset
        myIndex = 0

        myTitleQuery = "SELECT * FROM s3ORDERTYPELEVEL3"

        myADORec.Open(myTitleQuery, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        myComboBox.Items.Clear()
        If myADORec.RecordCount > 0 Then
            myADORec.MoveFirst()
            For myIndex = 1 To myADORec.RecordCount
                myComboBox.Items.Add(myADORec.Fields("lDESC").Value)
                myADORec.MoveNext()
            Next
        End If
        myADORec.Close()
    End Sub

    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
        ' Enter with a numeric order number runs PopList with only a SYSID filter, dropping the
        ' type and date filters; non-numeric text is ignored.
        If Me.txtFindOrder.Text <> "" Then
            If e.KeyValue = Keys.Enter Then
                Dim myOrderID As Long
                If Long.TryParse(Me.txtFindOrder.Text, myOrderID) Then
                    Call PopList("", "AND s3ORDERS.SYSID=" & myOrderID.ToString, "", "")
                End If
            End If
        End If
    End Sub

    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        ' Lets only digits and backspace (character code 8) through; TryParse in the KeyDown
        ' handler still guards against other numeric characters.
        If Not Char.IsNumber(e.KeyChar) Then
            'Afterall ,you only want 0-9 to be accepted
            If Asc(e.KeyChar).ToString <> 8 Then
                'And of course backspace,which is 8..we dont want to handle e .. :-)
                e.Handled = True
            End If
        End If

    End Sub
    Private Sub txtFindOrder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged
    End Sub

    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        ' The button is disabled and relabelled while the query runs, and Update repaints it
        ' before the blocking call.
        Cursor.Current = Cursors.WaitCursor
        btnRefreshList.Enabled = False
        btnRefreshList.Text = "Generating List..."
        btnRefreshList.Update()
        ' "ALL" omits the main-type fragment; any other main type adds an AND on
        ' s3ORDERTYPELEVEL1.lDESC.
        If cboxMainType.Text = "ALL" Then
            PopList("AND s3ORDERTYPELEVEL3.lDESC='" & Replace(cboxOrdType.Text, "'", "''") & "' ", "", "AND (s3ORDERINFO.sACTDATE >= '" & Format$(Me.dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format$(Me.dtpTo.Value, "MM/dd/yyyy") & "') ", "")
        Else
            PopList("AND s3ORDERTYPELEVEL3.lDESC='" & Replace(cboxOrdType.Text, "'", "''") & "' ", "", "AND (s3ORDERINFO.sACTDATE >= '" & Format$(Me.dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format$(Me.dtpTo.Value, "MM/dd/yyyy") & "') ", "AND s3ORDERTYPELEVEL1.lDESC='" & Replace(cboxMainType.Text, "'", "''") & "'")
        End If
        btnRefreshList.Enabled = True
        btnRefreshList.Text = "Refresh List"
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Each filter argument is either empty or a fragment starting with "AND ", because the four
    ''' are concatenated straight after the fixed conditions and before ORDER BY.
    ''' </summary>
    Private Sub PopList(ByRef MyOrdTypeFilter As String, ByRef myOrderNoFilter As String, ByRef myDateFilter As String, ByRef myMainType As String)
        Dim rstOrderNo As New ADODB.Recordset, myIndex As Short
        Dim myORDERNO As String, myCarcColour As String, myDelDate As Date, myOrdType As String, myOrderCount As Integer
        Dim myColour As Color, myfont As Font, myLVI As ListViewItem
        Dim rstPhone As New ADODB.Recordset, myOrdProg As String
        Dim myRedCol As Color, myGreyCol As Color, myBlackCol As Color, myOrigTimeStamp As Date
        Dim mystring As String, myColText As String, mybVenDoneRefresh As Boolean
        myORDERNO = ""
        myCarcColour = ""
        myfont = lviewFactOrders.Font
        myIndex = 0
        mybVenDoneRefresh = False

        Try
            myORDERNO = "SELECT DISTINCT " & _
                        " s3ORDERS.SYSID AS ORDERNO, s3COLOURS.cDESCRIPTION AS CARCCOLOUR, "
            myORDERNO = myORDERNO & "s3ORDERINFO.sACTDATE AS DELDATE, "
            myORDERNO = myORDERNO & "s3COLOURS.cCOLOR AS COLOUR, "
            myORDERNO = myORDERNO & "s3ORDERPROGRESS.oORDER AS ORDPROG, s3ORDERTYPELEVEL3.lDESC AS ORDTYPE, "
            myORDERNO = myORDERNO & "s3ORDERSTATUS.SYSID AS ORDSTATID, s3ORDERPROGRESS.SYSID AS ORDPROGID, "
            myORDERNO = myORDERNO & "s3ORDERTYPELEVEL1.lDESC AS KBB "


            myORDERNO = myORDERNO & "FROM s3ORDERTYPELEVEL1 RIGHT OUTER JOIN "
            myORDERNO = myORDERNO & "s3ORDERTYPE ON s3ORDERTYPELEVEL1.SYSID = s3ORDERTYPE.sLEVEL1 RIGHT OUTER JOIN "
            myORDERNO = myORDERNO & "s3ORDERS LEFT OUTER JOIN "
            myORDERNO = myORDERNO & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN "
            myORDERNO = myORDERNO & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
            myORDERNO = myORDERNO & "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN "
            myORDERNO = myORDERNO & "s3COLOURS RIGHT OUTER JOIN "
            myORDERNO = myORDERNO & "s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
            myORDERNO = myORDERNO & "s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID "
            ' Only orders with progress oORDER above 2 and live status are shown; these tests also
            ' drop rows where the outer joins found no progress or status.
            myORDERNO = myORDERNO & "WHERE (s3ORDERPROGRESS.oORDER >2) AND (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & ") "
            myORDERNO = myORDERNO & MyOrdTypeFilter & myOrderNoFilter & myDateFilter & myMainType

            myORDERNO = myORDERNO & "ORDER BY DELDATE ASC"

            rstOrderNo.Open(myORDERNO, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            ' The list is cleared only after the query opens, so a failing query leaves the
            ' previous rows in place.
            Me.lviewFactOrders.Items.Clear()

            If rstOrderNo.RecordCount > 0 Then
                ' After an order-number search, both pickers move to that order's delivery date.
                ' From is set twice because the first assignment can be clamped: with From on the
                ' 1st and To on the 3rd, an order dated the 10th first clamps From to the 3rd,
                ' then To becomes the 10th, and the second From assignment lands on the 10th.
                If myOrderNoFilter <> "" Then
                    dtpFrom.Value = rstOrderNo.Fields("DELDATE").Value
                    dtpTo.Value = rstOrderNo.Fields("DELDATE").Value
                    dtpFrom.Value = rstOrderNo.Fields("DELDATE").Value
                    ' The flag triggers a refresh click after the recordset closes, replacing the
                    ' single-order result with the type and date filtered list for that date. That
                    ' click passes an empty order filter, so it does not trigger again.
                    mybVenDoneRefresh = True
                End If
                rstOrderNo.MoveFirst()
                Me.lblOrderCount.Text = " Orders (" & rstOrderNo.RecordCount.ToString & ")"
                For myIndex = 1 To rstOrderNo.RecordCount
                    ' Rows are black on MistyRose; the carcass-colour cell uses the stored COLOUR
                    ' integer as an ARGB back colour, or MistyRose when it is null.
                    myBlackCol = Color.Black
                    myGreyCol = Color.MistyRose
                    mystring = "SO"
                    If rstOrderNo.Fields("COLOUR").Value Is DBNull.Value Then
                        myRedCol = Color.MistyRose
                    Else
                        myRedCol = Color.FromArgb(rstOrderNo.Fields("COLOUR").Value)
                    End If
                    mystring = mystring & (rstOrderNo.Fields("ORDERNO").Value).ToString
                    myCarcColour = FixNull(rstOrderNo.Fields("CARCCOLOUR").Value)
                    myLVI = New ListViewItem(mystring)
                    ' Without this, the per-cell colours given to the sub-item would be overridden
                    ' by the row style.
                    myLVI.UseItemStyleForSubItems = False
                    myLVI.SubItems.Add(myCarcColour, Color.MidnightBlue, myRedCol, myfont)
                    If rstOrderNo.Fields("DELDATE").Value Is DBNull.Value Then
                        myLVI.SubItems.Add("")
                    Else
                        myLVI.SubItems.Add(rstOrderNo.Fields("DELDATE").Value)
                    End If
                    myLVI.ForeColor = myBlackCol
                    myLVI.BackColor = myGreyCol
                    myLVI.Checked = True
                    ' The display text carries an "SO" prefix, while the Tag keeps the bare order
                    ' ID for later lookups.
                    myLVI.Tag = (rstOrderNo.Fields("ORDERNO").Value).ToString
                    Me.lviewFactOrders.Items.AddRange(New ListViewItem() {myLVI})
                    rstOrderNo.MoveNext()
                Next
            Else
                Me.lblOrderCount.Text = " Orders (0)"
            End If
            rstOrderNo.Close()
            If mybVenDoneRefresh = True Then
                Me.btnRefreshList.PerformClick()
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating the Order List.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' The WHERE clause has two branches joined by OR. One matches parts whose code is LIKE 'P%VA'
    ''' and that are not yet routed. The other matches decor end codes S, V or T that are neither
    ''' exploded nor routed. Each branch repeats the date window, live status and both filters,
    ''' because AND binds tighter than OR. myMainType and myOrdType must therefore be empty or AND
    ''' fragments.
    ''' </summary>
    Private Sub GetVeneers(ByVal myMainType As String, ByVal myOrdType As String)
        Dim myParts As String, myADORec As ADODB.Recordset, SQLString As String
        Dim i As Integer, lngSeed As Long, ORDBYSTRING As String
        SQLString = ""
        myADORec = New ADODB.Recordset

        SQLString = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sORDERID, s3RANGES.rRANGENAME, s3COLOURS.cNAME, "
        SQLString = SQLString & "s3STOCKDESCRIPTION.sOURCODE, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, "
        SQLString = SQLString & "s3ORDERDETAIL.sQTY, s3ORDERDECOREND.dCODE, s3ORDERDECORENDHAND.dCODE AS dHAND, s3ORDERDETAIL.sITEM "
        SQLString = SQLString & "FROM s3ORDERS INNER JOIN "
        SQLString = SQLString & "s3ORDERDETAIL INNER JOIN "
        SQLString = SQLString & "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
        SQLString = SQLString & "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN "
        SQLString = SQLString & "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
        SQLString = SQLString & "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID LEFT OUTER JOIN "
        SQLString = SQLString & "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
        SQLString = SQLString & "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
        SQLString = SQLString & "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        SQLString = SQLString & "s3STOCKSTRUCTURE INNER JOIN "
        SQLString = SQLString & "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
        SQLString = SQLString & "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        SQLString = SQLString & "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID "
        SQLString = SQLString & "WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE 'P%VA') AND "
        SQLString = SQLString & "(ISNULL(sROUTES,'False')='False') AND (s3ORDERINFO.sACTDATE >= '" & Format$(Me.dtpFrom.Value, "MM/dd/yyyy") & "') AND "
        SQLString = SQLString & "(s3ORDERINFO.sACTDATE <= '" & Format$(Me.dtpTo.Value, "MM/dd/yyyy") & "') AND s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & " "
        SQLString = SQLString & myMainType & myOrdType & " OR "

        SQLString = SQLString & "(s3ORDERDECOREND.dCODE = 'S' OR s3ORDERDECOREND.dCODE = 'V' OR s3ORDERDECOREND.dCODE = 'T') AND "
        SQLString = SQLString & "(ISNULL(sEXPLODED,'False')='False' AND ISNULL(sROUTES,'False')='False') AND (s3ORDERINFO.sACTDATE >= '" & Format$(Me.dtpFrom.Value, "MM/dd/yyyy") & "') AND "
        SQLString = SQLString & "(s3ORDERINFO.sACTDATE <= '" & Format$(Me.dtpTo.Value, "MM/dd/yyyy") & "') AND s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & " "
        SQLString = SQLString & myMainType & myOrdType
        ' The open is outside the Try, so an SQL error reaches the caller instead of the message
        ' box.
        myADORec.Open(SQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If myADORec.RecordCount > 0 Then
                myADORec.MoveFirst()
                Do Until myADORec.EOF
                    lngSeed = GetNewSeed(myDad)
                    ' Each line gets a new key from GetNewSeed and is saved with STATUS 0 and TYPE
                    ' 'VENEER', with PARTID set from sITEM.
                    myParts = lngSeed.ToString & "," & myADORec.Fields("SYSID").Value.ToString & ",0,'VENEER'," & myADORec.Fields("sITEM").Value.ToString
                    Call SaveData("s3FOROUTES", "SYSID,ORDLINEID,STATUS,TYPE,PARTID", myParts)
                    'WE HAVE SAVED THE PARTID INSTEAD OF THE STRING ABOVE jsut stick this is the array for processing below.
                    i = arrORDLINEIDS.GetUpperBound(0) + 1
                    ' Example: with an upper bound of 0, the first line goes into element 1, so
                    ' element 0 is never filled by this loop.
                    ReDim Preserve arrORDLINEIDS(i)
                    arrORDLINEIDS(i).ID = FixNullInt(myADORec.Fields("SYSID").Value)
                    myADORec.MoveNext()
                Loop
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Veneers.", "Error", False, False)
        End Try
        ' The close sits after the Try, so the recordset is closed even when the loop fails.
        myADORec.Close()
        ' Redraws the pending veneer list so the newly inserted STATUS 0 rows appear.
        RefreshVeneerList(Me.lvVen, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub

 
End Class
