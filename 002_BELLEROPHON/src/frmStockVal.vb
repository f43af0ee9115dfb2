' Shows the value of stock held at each location in two tree views, one for made-in stock and one
' for bought-in stock, and charts a location's values by product type when its node is clicked.
' The caller sets myDad and myMum and then calls FormStart, which skins the form, fills both trees
' from the database over myDad.myConnection and sets myMum.bmyorders; disposing the form clears
' that flag again. Each tree lists every distinct location from s3STOCKLOCATIONS and gives it one
' child per product type from a stored procedure, with totals added per location and for the whole
' "Stock" root. On load, every control gets a hover handler that opens help.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Resources
Imports System.ComponentModel
Imports Dundas.Charting.WinControl
Imports Dundas.Charting
Imports System.Drawing.Drawing2D.LinearGradientBrush
Imports System.Windows.Forms.Form

Public Class frmStockVal
    Private bStop As Boolean = False
    private myParaConn as new adodb.Connection

    ''' <summary>
    ''' Supplies the open ADO connection used by every query here, and is passed to ShowHelp; it
    ''' must be set before FormStart or any chart or tree call.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Holds the bmyorders flag, which this form sets in FormStart and clears when disposed.
    ''' </summary>
    Public myMum As frmBellerophon

    ''' <summary>
    ''' Paints a diagonal gradient from white to the stdCRed, stdCGreen and stdCBlue colour over the
    ''' whole client area, on top of the default background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        '*****************************************************************************************************
        'Description: Paint background
        '*****************************************************************************************************
        MyBase.OnPaintBackground(e)
        ' Any failure while building or filling the brush is skipped, so painting can never raise
        ' an error from here.
        On Error Resume Next
        Dim MyBrush As LinearGradientBrush = New LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set, only the base background painted above remains.
        If Not bRemote Then e.Graphics.FillRectangle(MyBrush, Me.ClientRectangle)
        MyBrush.Dispose()
    End Sub

#Region " Other Functions "


    ''' <summary>
    ''' Made-in is filled first, then bought-in; each clears and rebuilds its own tree, so calling
    ''' this again refreshes both.
    ''' </summary>
    Private Sub PopulateTrees()
        PopulateMadeInStock()
        PopulateBoughtInStock()
    End Sub
    ''' <summary>
    ''' Rebinds the made-in chart to the per-product-type values of one location, using the same
    ''' procedure and flag that fill the made-in tree.
    ''' </summary>
    Private Sub PopMadeChart(ByVal sBase As String)

        ' Single quotes are doubled so a location name containing one stays inside the SQL string
        ' literal.
        Dim sSQL As String = "EXEC s3GETBASEVALUES '" & sBase.Replace("'", "''") & "', 1"
        Dim myRecordset As New ADODB.Recordset
        Dim oledbc As New System.Data.OleDb.OleDbDataAdapter
        Dim DSV As New DataSet("VALUECHART")

        ' The final 1 is adCmdText, so the EXEC text is sent as written; errors from opening or
        ' filling are not caught here and reach the click handler.
        myRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockBatchOptimistic, 1)
        ' This OleDbDataAdapter.Fill overload copies the ADO recordset's rows into a "VALUES"
        ' table, which the chart then binds to.
        oledbc.Fill(DSV, myRecordset, "VALUES")

        ' Only the binding is guarded; if it fails, the chart keeps whatever it showed before.
        Try
            cMadeIN.DataSource = DSV
            cMadeIN.Series(0).ValueMembersY = "Value"
            cMadeIN.Series(0).ValueMemberX = "Product Type"
            cMadeIN.DataBind()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Same as PopMadeChart but for the bought-in chart, using s3GETBASEVALUESBOUGHT with flag 0,
    ''' matching PopulateBoughtInStock.
    ''' </summary>
    Private Sub PopBoughtChart(ByVal sBase As String)

        Dim sSQL As String = "EXEC s3GETBASEVALUESBOUGHT '" & sBase.Replace("'", "''") & "', 0"
        Dim myRecordset As New ADODB.Recordset
        Dim oledbc As New System.Data.OleDb.OleDbDataAdapter
        Dim DSV As New DataSet("VALUECHART")

        myRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockBatchOptimistic, 1)
        oledbc.Fill(DSV, myRecordset, "VALUES")

        Try
            cBOughtIn.DataSource = DSV
            cBOughtIn.Series(0).ValueMembersY = "Value"
            cBOughtIn.Series(0).ValueMemberX = "Product Type"
            cBOughtIn.DataBind()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Rebuilds the made-in tree as Stock &gt; location &gt; product type, with each location's
    ''' text replaced by its total and the root text extended by the sum over all locations.
    ''' </summary>
    Private Sub PopulateMadeInStock()
        '*****************************************************************************************************
        'Description: Populate tree view
        '*****************************************************************************************************
        tvMadeIN.Nodes.Clear()

        ' The three roots are keyed so later lines can look them up by key; only "nSTOCK" is given
        ' children here, so the other two always stay empty.
        tvMadeIN.Nodes.Add("nSTOCK", "Stock")
        tvMadeIN.Nodes("nSTOCK").NodeFont = New Font(Label2.Font, FontStyle.Bold)
        tvMadeIN.Nodes("nSTOCK").ImageIndex = 0

        tvMadeIN.Nodes.Add("nWIP", "Work In Progress")
        tvMadeIN.Nodes("nWIP").NodeFont = New Font(Label2.Font, FontStyle.Bold)
        tvMadeIN.Nodes("nWIP").ImageIndex = 1

        tvMadeIN.Nodes.Add("nFIN", "Finished Goods")
        tvMadeIN.Nodes("nFIN").NodeFont = New Font(Label2.Font, FontStyle.Bold)
        tvMadeIN.Nodes("nFIN").ImageIndex = 2


        ' Grouping by BASE yields each location once, so each gets a single node under "Stock".
        Dim sSQL As String = "SELECT " & _
             "BASE " & _
             "from s3STOCKLOCATIONS " & _
             "GROUP BY BASE"
        Dim rsPRO As New ADODB.Recordset
        rsPRO.ActiveConnection = myDad.myConnection



        rsPRO.Open(sSQL)
        Try
            ' On an empty recordset MoveFirst raises an error, which the outer Catch swallows, so
            ' the root stays plain "Stock" with no total.
            rsPRO.MoveFirst()

            Dim total As Double = 0
            While rsPRO.EOF <> True

                ' Location nodes are keyed by the location name, which the lines below use to
                ' reach them again.
                tvMadeIN.Nodes("nSTOCK").Nodes.Add(rsPRO.Fields("BASE").Value.ToString, rsPRO.Fields("BASE").Value.ToString)
                tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).NodeFont = New Font(Label3.Font, FontStyle.Bold)
                tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).ImageIndex = 3

                Dim total2 As Double = 0

                Dim sSQL2 As String = "EXEC s3GETBASEVALUES '" & rsPRO.Fields("BASE").Value.ToString.Replace("'", "''") & "', 1"
                Dim rsPRO2 As New ADODB.Recordset

                Try
                    rsPRO2.Open(sSQL2, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockBatchOptimistic, 1)
                    ' A location with no rows raises here, so its node keeps its bare name and
                    ' icon 3, and nothing is added to the grand total.
                    rsPRO2.MoveFirst()
                    While rsPRO2.EOF <> True
                        tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes.Add(rsPRO2.Fields("PRODUCT TYPE").Value.ToString, rsPRO2.Fields("PRODUCT TYPE").Value.ToString & " : " & VB.Format(rsPRO2.Fields("VALUE").Value, "£0.00"))
                        tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).NodeFont = New Font(Label1.Font, FontStyle.Regular)
                        tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).ForeColor = Color.Navy
                        tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).ImageIndex = 0
                        tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).SelectedImageIndex = 0

                        ' A null VALUE raises an error here; the inner Catch then ends that
                        ' location, dropping its partial total but keeping the product nodes
                        ' already added.
                        total2 = total2 + rsPRO2.Fields("VALUE").Value
                        rsPRO2.MoveNext()
                    End While
                    tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).NodeFont = New Font(Label3.Font, FontStyle.Bold)

                    tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).ForeColor = Color.DarkRed
                    ' For example, rows Widgets 10.50 and Gears 2 give children "Widgets : £10.50"
                    ' and "Gears : £2.00", and the location text becomes "MAIN : £12.50"; the
                    ' "£0.00" format always shows two decimals after a literal pound sign.
                    tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Text = rsPRO.Fields("BASE").Value.ToString & " : " & VB.Format(total2, "£0.00")
                    tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).ImageIndex = 0
                    tvMadeIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).SelectedImageIndex = 0

                    total += total2
                    rsPRO2.Close()
                Catch ex As Exception
                    ' Closes the inner recordset only if it opened, so the next location can
                    ' proceed.
                    If rsPRO2.State <> ADODB.ObjectStateEnum.adStateClosed Then rsPRO2.Close()
                End Try

                rsPRO.MoveNext()
            End While
            ' With only MAIN above, the root reads "Stock : £12.50"; this runs only if the loop
            ' finishes without an error escaping the inner handler.
            tvMadeIN.Nodes("nSTOCK").Text = tvMadeIN.Nodes("nSTOCK").Text & " : " & VB.Format(total, "£0.00")
        Catch ex As Exception
        End Try
        rsPRO.Close()
    End Sub

    ''' <summary>
    ''' Mirrors PopulateMadeInStock for the bought-in tree, with identical layout, styling and
    ''' totalling; only the procedure and its flag differ.
    ''' </summary>
    Private Sub PopulateBoughtInStock()
        '*****************************************************************************************************
        'Description: Populate tree view
        '*****************************************************************************************************
        tvBoughtIN.Nodes.Clear()

        tvBoughtIN.Nodes.Add("nSTOCK", "Stock")
        tvBoughtIN.Nodes("nSTOCK").NodeFont = New Font(Label2.Font, FontStyle.Bold)
        tvBoughtIN.Nodes("nSTOCK").ImageIndex = 0

        tvBoughtIN.Nodes.Add("nWIP", "Work In Progress")
        tvBoughtIN.Nodes("nWIP").NodeFont = New Font(Label2.Font, FontStyle.Bold)
        tvBoughtIN.Nodes("nWIP").ImageIndex = 1

        tvBoughtIN.Nodes.Add("nFIN", "Finished Goods")
        tvBoughtIN.Nodes("nFIN").NodeFont = New Font(Label2.Font, FontStyle.Bold)
        tvBoughtIN.Nodes("nFIN").ImageIndex = 2


        Dim sSQL As String = "SELECT " & _
             "BASE " & _
             "from s3STOCKLOCATIONS " & _
             "GROUP BY BASE"
        Dim rsPRO As New ADODB.Recordset
        rsPRO.ActiveConnection = myDad.myConnection



        rsPRO.Open(sSQL)
        Try
            rsPRO.MoveFirst()

            Dim total As Double = 0
            While rsPRO.EOF <> True

                tvBoughtIN.Nodes("nSTOCK").Nodes.Add(rsPRO.Fields("BASE").Value.ToString, rsPRO.Fields("BASE").Value.ToString)
                tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).NodeFont = New Font(Label3.Font, FontStyle.Bold)
                tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).ImageIndex = 3

                Dim total2 As Double = 0

                ' Flag 0 and s3GETBASEVALUESBOUGHT match PopBoughtChart, so the tree and chart
                ' show the same figures for a location.
                Dim sSQL2 As String = "EXEC s3GETBASEVALUESBOUGHT '" & rsPRO.Fields("BASE").Value.ToString.Replace("'", "''") & "', 0"
                Dim rsPRO2 As New ADODB.Recordset

                Try
                    rsPRO2.Open(sSQL2, myDad.myConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockBatchOptimistic, 1)
                    rsPRO2.MoveFirst()
                    While rsPRO2.EOF <> True
                        tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes.Add(rsPRO2.Fields("PRODUCT TYPE").Value.ToString, rsPRO2.Fields("PRODUCT TYPE").Value.ToString & " : " & VB.Format(rsPRO2.Fields("VALUE").Value, "£0.00"))
                        tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).NodeFont = New Font(Label1.Font, FontStyle.Regular)
                        tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).ForeColor = Color.Navy
                        tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).ImageIndex = 0
                        tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Nodes(rsPRO2.Fields("PRODUCT TYPE").Value.ToString).SelectedImageIndex = 0

                        total2 = total2 + rsPRO2.Fields("VALUE").Value
                        rsPRO2.MoveNext()
                    End While
                    tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).NodeFont = New Font(Label3.Font, FontStyle.Bold)

                    tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).ForeColor = Color.DarkRed
                    tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).Text = rsPRO.Fields("BASE").Value.ToString & " : " & VB.Format(total2, "£0.00")
                    tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).ImageIndex = 0
                    tvBoughtIN.Nodes("nSTOCK").Nodes(rsPRO.Fields("BASE").Value.ToString).SelectedImageIndex = 0

                    total += total2
                    rsPRO2.Close()
                Catch ex As Exception
                    If rsPRO2.State <> ADODB.ObjectStateEnum.adStateClosed Then rsPRO2.Close()
                End Try

                rsPRO.MoveNext()
            End While
            tvBoughtIN.Nodes("nSTOCK").Text = tvBoughtIN.Nodes("nSTOCK").Text & " : " & VB.Format(total, "£0.00")
        Catch ex As Exception
        End Try
        rsPRO.Close()
    End Sub

    ''' <summary>
    ''' The Try absorbs the error raised when myMum was never set.
    ''' </summary>
    Private Sub frmOrderIMP_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try

            myMum.bmyorders = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Must run after myMum and myDad are assigned. If filling the trees throws, bmyorders is not
    ''' set to True.
    ''' </summary>
    Public Sub FormStart()
        '*****************************************************************************************************
        'Description: Populate tree view
        '*****************************************************************************************************

        Skin(Me)

        PopulateTrees()
        myMum.bmyorders = True
    End Sub

    Private Sub tvMadeIN_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMadeIN.NodeMouseClick
        ' Passes everything up to and including the space before " : ", so "MAIN : £12.50" sends
        ' "MAIN " (InStr gives 5, Mid keeps 5 characters). A node text without " : " gives InStr 0
        ' and sends an empty string. Only location nodes are parsed. Product type nodes and the root
        ' "Stock" node leave the chart as it is.
        If e.Node.Level = 1 Then PopMadeChart(VB.Mid(e.Node.Text, 1, VB.InStr(e.Node.Text, " : ")))
    End Sub

    ''' <summary>
    ''' Parses the node text exactly as the made-in handler does, but feeds the bought-in chart.
    ''' </summary>
    Private Sub tvBoughtIN_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvBoughtIN.NodeMouseClick
        If e.Node.Level = 1 Then PopBoughtChart(VB.Mid(e.Node.Text, 1, VB.InStr(e.Node.Text, " : ")))
    End Sub
#End Region
#Region " Help Functions "
    ''' <summary>
    ''' Opens help for the control under the mouse, using that control's text as the page and
    ''' falling back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '******************************************************
        'Inputs:  sender, e
        '******************************************************
        Dim sPage As String
        Try
            ' Late-bound access to text, so a sender with no such member falls into the Catch
            ' instead of failing.
            sPage = CType(sender.text, String)
        Catch ex As Exception
            sPage = "Help"
        End Try
        If sPage = "" Then
            sPage = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, sPage, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, attaching the hover handler to each nested control
    ''' before its container.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        '******************************************************
        'Purpose: Loop for all controls
        'Inputs:  ParentCont
        '******************************************************
        For Each co As Control In ParentCont.Controls
            If co.Controls.Count > 0 Then
                ItterateControls(co)
            End If
            Try
                ' Each control gets one handler per call, so calling this twice would open help
                ' twice per hover.
                AddHandler co.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Only controls present at load time get help on hover; controls added later are not covered.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '******************************************************
        'Purpose: handels form load event
        'Inputs:  sender, e
        '******************************************************

        ItterateControls(Me)
    End Sub
#End Region
End Class
