''' <summary>
''' Hosts the finance screens (purchasing, sales orders, invoices and credit notes) as forms
''' embedded in tabs of tcFinanceMain. Each button first passes a CanUserAccess check. It then
''' either builds a non-top-level child form, docks it in a new tab page and sets that screen's
''' Boolean flag, or, if the flag is already set, selects the existing tab by its caption. myDad
''' must be assigned before any button is used, because its UserId and connections feed the access
''' checks and every query. Opening Sales Orders also runs a pass over stored orders that clears
''' activation dates which have been reached and deletes their scheduled routes through UpdateData
''' and DelData.
''' </summary>
Public Class myFinanceMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each flag is set to True when its tab is first added, and is what decides between creating a
    ''' tab and reselecting one; tcFinanceMain_DoubleClick disposes tabs without touching these
    ''' flags.
    ''' </summary>
    Public bPurch, bSales, bPlanit, bmySec, bInv, bCredit As Boolean
    ''' <summary>
    ''' Main form supplying UserId, the ADODB myConnection and the OleDb myOleConnection; it is
    ''' handed to each child as both myDad and myMum.
    ''' </summary>
    Public myDad As frmBellerophon
    Public mySister As frmCredit

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Fills the client area with a diagonal gradient from white to the stdC colour, skipped when
    ''' bRemote is set; On Error Resume Next lets any drawing failure pass silently.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim BackBrush As New Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, _
                                                       Color.FromArgb(stdCRed, stdCGreen, stdCBlue), _
                                                       Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then e.Graphics.FillRectangle(BackBrush, ClientRectangle)
        ' The brush is created on every paint, so it is disposed each time.
        BackBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Despite its name this handles Load, alongside frmGen_Load, and applies Skin to the form.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Private Sub btnPurch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurch.Click
        Dim nCnt As Long
        Dim sSQL As String
        Dim oData As ADODB.Recordset
        ' If access is refused nothing happens at all, with no message.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            'Check to see if user has a relevant security level
            oData = New ADODB.Recordset
            ' Looks for purchasing-power rows tied to the staff record of the current user; Str
            ' gives a leading space for non-negative numbers, which SQL accepts.
            sSQL = "SELECT s3PURCHASINGPOWER.STAFFID "
            sSQL = sSQL & "FROM s3PURCHASINGPOWER LEFT OUTER JOIN "
            sSQL = sSQL & "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
            sSQL = sSQL & "WHERE s3STAFF.USERid =" & Str(myDad.UserId)
            ' A keyset cursor is used so RecordCount returns a real count; a forward-only ADO
            ' cursor would report -1.
            oData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            nCnt = oData.RecordCount
            oData.Close()

            ' Any matching row, e.g. nCnt = 1, opens Purchasing; 0 shows the limits message
            ' instead.
            If nCnt > 0 Then
                ' The child form is built on every click, even when the branch below only
                ' reselects the existing tab.
                Dim NewMDIChild As New frmPurchasing
                If bPurch = False Then
                    'Set the Parent Form of the Child window.
                    NewMDIChild.TopLevel = False
                    NewMDIChild.Dock = DockStyle.Fill
                    NewMDIChild.Visible = True
                    'Pass the Connection to MyDad to the Child Object
                    NewMDIChild.myDad = myDad
                    NewMDIChild.myMum = myDad
                    NewMDIChild.MainForm = Me
                    bPurch = True
                    Dim tbp As TabPage
                    tbp = New TabPage
                    tbp.Controls.Add(NewMDIChild)
                    tbp.ToolTipText = "Double click to close"
                    tbp.Text = "Purchasing"
                    tbp.ImageIndex = 1
                    tcFinanceMain.TabPages.Add(tbp)
                    ' The new tab is always the last, so TabCount - 1 selects it.
                    tcFinanceMain.SelectedIndex = tcFinanceMain.TabCount - 1
                Else
                    ' Finds the tab by caption, so this text must match tbp.Text above.
                    SelectTabPage(tcFinanceMain, "Purchasing")
                End If
            Else
                cMsgBoxOK("Ok", "You don't have the relevant Purchasing limits Setup. Please see your Line Manager for further details.", "Purchasing Error", False, False)
            End If
        End If
    End Sub

    Private Sub tcFinanceMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcFinanceMain.DoubleClick
        ' Index 0 is never disposed, so the first tab cannot be closed this way; disposing the tab
        ' page removes it together with its embedded form.
        If tcFinanceMain.SelectedIndex > 0 Then tcFinanceMain.SelectedTab.Dispose()
    End Sub

    Private Sub btnSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSales.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim NewMDIChild As New frmSalesOrders
            If bSales = False Then
                'Set the Parent Form of the Child window.
                NewMDIChild.TopLevel = False
                NewMDIChild.Dock = DockStyle.Fill
                NewMDIChild.Visible = True
                'Pass the Connection to MyDad to the Child Object
                NewMDIChild.myDad = myDad
                NewMDIChild.myMum = myDad
                NewMDIChild.MainForm = Me
                bSales = True
                Dim tbp As TabPage
                tbp = New TabPage
                tbp.Controls.Add(NewMDIChild)
                tbp.ToolTipText = "Double click to close"
                tbp.Text = "Sales Orders"
                tbp.ImageIndex = 2
                tcFinanceMain.TabPages.Add(tbp)
                tcFinanceMain.SelectedIndex = tcFinanceMain.TabCount - 1
                ' Runs only when the Sales tab is first created, after it is shown.
                DoDeferredOrderCheck()
            Else
                SelectTabPage(tcFinanceMain, "Sales Orders")
            End If
        End If
    End Sub
    Private Sub DoDeferredOrderCheck()
        'Check for Deferred Orders... Ones that have been set to start in future.. If the date is passed then show them.
        Dim sSQL As String = ""
        Dim oData As New ADODB.Recordset
        ' Formatting to a day string and converting back drops the time of day, so dates compare
        ' by day only.
        Dim Dte As Date = Format(Now(), "dd/MM/yyyy")
        Dim DeferredDate As Date
        sSQL = "SELECT s3ORDERS.SYSID, s3ORDERINFO.sACTDATE "
        sSQL = sSQL & "FROM s3ORDERS LEFT OUTER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID "
        ' Only orders with INSTORE='True' are examined.
        sSQL = sSQL & "WHERE INSTORE='True'"
        oData.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If oData.RecordCount > 0 Then
            oData.MoveFirst()
            While Not oData.EOF
                ' Orders with no activation date are left untouched.
                If Not oData.Fields("sACTDATE").Value Is DBNull.Value Then
                    DeferredDate = Format(oData.Fields("sACTDATE").Value, "dd/MM/yyyy")
                    ' E.g. an activation date of yesterday or today is cleared; one for tomorrow
                    ' is kept for a later check.
                    If DeferredDate <= Dte Then
                        'Set Activation date field to nothing... new field....
                        UpdateData("s3ORDERINFO", "sACTDATE", "NULL", "sORDERID=" & oData.Fields("SYSID").Value.ToString)
                        ' Deletes the route rows held for that same order.
                        DelData("s3ORDERSCHEDROUTES", "oORDERID=" & oData.Fields("SYSID").Value.ToString)
                    End If
                End If
                oData.MoveNext()
            End While
        End If
        oData.Close()
    End Sub
    ''' <summary>
    ''' Builds the UPDATE by concatenation, inserting mySetVal as given, so string values must carry
    ''' their own quotes; the command runs on myOleConnection as is and any scalar result is
    ''' discarded.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim sSQL As String
        sSQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myCommand As New System.Data.OleDb.OleDbCommand()
        With myCommand
            .CommandText = sSQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub
    ''' <summary>
    ''' Builds DELETE FROM by concatenation and runs it on myOleConnection; an empty myWhere would
    ''' leave a bare WHERE.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim sSQL As String
        sSQL = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myCommand As New System.Data.OleDb.OleDbCommand()
        With myCommand
            .CommandText = sSQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Double-clicking the label toggles Panel1 between collapsed (height 0) and 56 pixels.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        If Panel1.Height > 0 Then
            Panel1.Height = 0
        Else
            Panel1.Height = 56
        End If
    End Sub

    Private Sub bSecCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSecCodes.Click
    End Sub

    Private Sub btnInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvoices.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim NewMDIChild As New frmInvoices
            If bInv = False Then
                'Set the Parent Form of the Child window.
                NewMDIChild.TopLevel = False
                NewMDIChild.Dock = DockStyle.Fill
                NewMDIChild.Visible = True
                'Pass the Connection to MyDad to the Child Object
                NewMDIChild.myDad = myDad
                ' Unlike Purchasing and Sales, MainForm is not set for Invoices.
                NewMDIChild.mymum = myDad
                bInv = True
                Dim tbp As TabPage
                tbp = New TabPage
                tbp.Controls.Add(NewMDIChild)
                tbp.ToolTipText = "Double click to close"
                tbp.Text = "Invoices"
                tbp.ImageIndex = 6
                tcFinanceMain.TabPages.Add(tbp)
                tcFinanceMain.SelectedIndex = tcFinanceMain.TabCount - 1
                ' FormStart is called only after the form sits in its selected tab.
                NewMDIChild.FormStart()
            Else
                SelectTabPage(tcFinanceMain, "Invoices")
            End If
        End If
    End Sub

    Private Sub btnCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCredit.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Dim NewMDIChild As New frmCredit
            If bCredit = False Then
                'Set the Parent Form of the Child window.
                NewMDIChild.TopLevel = False
                NewMDIChild.Dock = DockStyle.Fill
                NewMDIChild.Visible = True
                'Pass the Connection to MyDad to the Child Object
                NewMDIChild.myDad = myDad
                NewMDIChild.mymum = myDad
                bCredit = True
                Dim tbp As TabPage
                tbp = New TabPage
                tbp.Controls.Add(NewMDIChild)
                tbp.ToolTipText = "Double click to close"
                tbp.Text = "Credit Notes"
                tbp.ImageIndex = 5
                tcFinanceMain.TabPages.Add(tbp)
                tcFinanceMain.SelectedIndex = tcFinanceMain.TabCount - 1
                ' As with Invoices, FormStart runs after the tab is added and selected.
                NewMDIChild.FormStart()
            Else
                SelectTabPage(tcFinanceMain, "Credit Notes")
            End If
        End If
    End Sub

#Region " Form Control Section "


    ''' <summary>
    ''' Hover handler; the Text is read late-bound, so a control without a Text member, or with
    ''' empty text, falls back to "Help" before ShowHelp gets the form and control names.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sText As String

        Try
            sText = sender.text
        Catch ex As Exception
            sText = "Help"
        End Try

        If sText = "" Then sText = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, sText, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, handling a container's children before the container
    ''' itself; each call adds another MouseHover handler, so it must run only once per form.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim cItt As System.Windows.Forms.Control

        For Each cItt In ParentCont.Controls
            If cItt.Controls.Count > 0 Then ItterateControls(cItt)
            Try
                AddHandler cItt.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next cItt

    End Sub

    ' Help Handling 
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Attaches help-on-hover to every control once the form has loaded.
        ItterateControls(Me)
    End Sub
#End Region
End Class
