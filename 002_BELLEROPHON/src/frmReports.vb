' Lists the non-system reports stored in s3REPORTSTORE and opens each chosen report in its own
' tab, inside a Crystal report viewer. frmStart fills the grid through myDad's OLE DB connection.
' btRun_Click looks up the chosen report by name, updates its run statistics, builds a viewer with
' optional date and type parameters, and adds and selects a new tab. Double-clicking any tab
' except the first releases that tab's report and removes the tab. On load, the form applies its
' skin and hooks hover help onto every control; on dispose, it clears mymum's flag and removes the
' user-screen entry.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Public Class frmReports
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies the database connection and is passed to every helper call; it is not assigned
    ''' anywhere in this class, so it must be set before frmStart or btRun_Click runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Used only when the form is disposed, to reset its bShowReps flag.
    ''' </summary>
    Public mymum As frmBellerophon
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Painting errors are ignored, for example when LinearGradientBrush rejects a zero-size
        ' client rectangle while the form is minimized.
        On Error Resume Next

        Dim Bgb As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(Bgb, ClientRectangle)
        Bgb.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

            Me.InitializeComponent()

    End Sub

    Private Sub frmReports_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so a missing mymum cannot stop the user-screen entry
        ' from being deleted.
        Try
            mymum.bShowReps = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Sub frmStart()
        Dim StrCustOrders As String
        ' The filter compares rSYSTEM with the text 'FALSE', so only non-system reports are
        ' listed. The grid code below relies on the ID coming first and the name second.
        StrCustOrders = "SELECT SYSID as [REPORT ID],rNAME as [REPORT NAME] " & _
                 "FROM s3REPORTSTORE WHERE rSYSTEM='FALSE' ORDER BY rNAME"


        Dim ComCust As New OleDbDataAdapter(StrCustOrders, myDad.myOleConnection)
        Dim DtCust As New DataTable("Customer Orders")
        Try
            ComCust.Fill(DtCust)
            Me.dgvDiv.DataSource = DtCust
            Me.dgvDiv.Columns(0).Visible = False
            Me.dgvDiv.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.lblRepCount.Text = DtCust.Rows.Count.ToString & " reports listed."
        Catch ex As Exception
            cMsgBoxOK("OK", "Unable to load the report list: " & ex.Message, "Error loading reports", True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the index of the last tab whose caption matches, or 0 if none does. With tabs
    ''' "Reports", "Sales", "Sales", asking for "Sales" gives 2, so the newest copy of a repeated
    ''' report is the one selected.
    ''' </summary>
    Private Function getTabIndex(ByVal TabName As String) As Int16

        getTabIndex = 0

        For i As Int16 = 0 To Me.tcMain.TabCount - 1
            If Me.tcMain.TabPages(i).Text = TabName Then
                getTabIndex = i
            End If
        Next

    End Function

    Private Sub btRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRun.Click
        Dim RptName As String
        Dim DDRep As ReportDocument
        Dim rViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Dim myTab As TabPage
        If dgvDiv.SelectedCells.Count < 1 Then
            cMsgBoxOK("OK", "Please select a report to print", "Error run report", True, True)
            Exit Sub
        End If
        ' The first selected cell's value is used as the report name, both for the database lookup
        ' and as the tab caption.
        RptName = dgvDiv.SelectedCells(0).Value.ToString
        Try
            Dim reportID As Int64
            ' Statistics errors are swallowed here so that they never stop the report from
            ' opening. An ID of 0 means no row matched, and the counters are then left alone.
            Try
                reportID = GetID("SYSID", "s3REPORTSTORE", "rNAME='" & CheckString(dgvDiv.SelectedCells(0).Value.ToString) & "'", myDad)
                If reportID <> 0 Then
                    UpdateData("s3REPORTSTORE", "iRUNCOUNT", "iRUNCOUNT+1", "SYSID=" & reportID.ToString, myDad)
                    ' The last-run time is stored as quoted text in MM/dd/yyyy HH:mm form.
                    UpdateData("s3REPORTSTORE", "dLASTRUNDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSID=" & reportID.ToString, myDad)
                End If
            Catch ex As Exception

            End Try

            rViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
            rViewer.DisplayToolbar = True
            rViewer.DisplayGroupTree = False
            rViewer.ShowCloseButton = False
            rViewer.ShowGroupTreeButton = False
            rViewer.ShowRefreshButton = True
            rViewer.ShowExportButton = True
            rViewer.ShowCloseButton = False

            ' Parameters are sent only when the checkbox is ticked, and their names must match the
            ' report's own parameter names. Dates are sent as MM/dd/yyyy strings, and the type is
            ' the combo text, which the KeyPress handler keeps in upper case.
            If chkbUsePickers.Checked Then
                Dim DateString As String = ""
                Dim myparam1 As New ParameterField
                Dim myparam2 As New ParameterField
                Dim myparam3 As New ParameterField
                Dim myparamfields As New ParameterFields
                Dim myparamvalue3 As New ParameterDiscreteValue
                Dim myparamvalue1 As New ParameterDiscreteValue
                Dim myparamvalue2 As New ParameterDiscreteValue
                myparam1.Name = "@START"
                DateString = Format(dtpFrom.Value, "MM/dd/yyyy")
                myparamvalue1.Value = DateString
                myparam1.CurrentValues.Add(myparamvalue1)
                myparamfields.Add(myparam1)
                myparam2.Name = "@END"
                DateString = Format(dtpTo.Value, "MM/dd/yyyy")
                myparamvalue2.Value = DateString
                myparam2.CurrentValues.Add(myparamvalue2)
                myparamfields.Add(myparam2)

                myparam3.Name = "@TYPE"
                myparamvalue3.Value = Me.cboxCustType.Text
                myparam3.CurrentValues.Add(myparamvalue3)
                myparamfields.Add(myparam3)
                rViewer.ParameterFieldInfo = myparamfields
            End If

            ' The report document is refreshed before it is attached, so the viewer shows current
            ' data.
            DDRep = GetReport(RptName, myDad)
            DDRep.Refresh()
            rViewer.ReportSource = DDRep
            rViewer.Dock = DockStyle.Fill
            rViewer.Zoom(2)
            rViewer.Refresh()
            myTab = New System.Windows.Forms.TabPage
            myTab.Text = RptName
            myTab.Controls.Add(rViewer)
            Me.tcMain.TabPages.Add(myTab)
        Catch ex As Exception
            ' If anything fails while building the viewer, no tab is added. The selection below
            ' then falls back to index 0 unless a tab with this name already exists.
            cMsgBoxOK("OK", "Error on report retrieve", "Error IN CR", True, True)
        End Try

        Me.tcMain.SelectedIndex = getTabIndex(RptName)
    End Sub


    ''' <summary>
    ''' Index 0 is never closed, which keeps the first tab. For the selected tab, the viewer is
    ''' detached from its report before the report is closed and disposed, and the tab page is
    ''' disposed after that.
    ''' </summary>
    Private Sub tcMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcMain.DoubleClick
        If Me.tcMain.SelectedIndex > 0 Then
            For Each ctl As Control In Me.tcMain.SelectedTab.Controls
                Dim rv As CrystalReportViewer = TryCast(ctl, CrystalReportViewer)
                If rv IsNot Nothing AndAlso TypeOf rv.ReportSource Is ReportDocument Then
                    Dim rd As ReportDocument = DirectCast(rv.ReportSource, ReportDocument)
                    rv.ReportSource = Nothing
                    rd.Close()
                    rd.Dispose()
                End If
            Next
            Me.tcMain.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        frmStart()
    End Sub

    Private Sub dgvDiv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDiv.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a grid row runs the selected report the same way as the Run button.
    ''' </summary>
    Private Sub dgvDiv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDiv.DoubleClick
        btRun.PerformClick()
    End Sub

    ''' <summary>
    ''' Moves the end date forward so the range never runs backwards. The change fires
    ''' dtpTo_ValueChanged, but its test is then false, so the two handlers do not loop.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        If dtpFrom.Value > dtpTo.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Mirrors the check above by pulling the start date back when the end date moves before
        ' it.
        If dtpTo.Value < dtpFrom.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    Private Sub cboxCustType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxCustType.KeyPress
        ' Letters are turned into upper case and backspace (character 8) is let through. Every
        ' other key, including digits and spaces, is dropped.
        If Char.IsLetter(e.KeyChar) Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboxCustType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCustType.SelectedIndexChanged

    End Sub

    Private Sub chkbUsePickers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbUsePickers.CheckedChanged

    End Sub
    ''' <summary>
    ''' Uses the hovered control's Text as the help title, falling back to "Help" when the text is
    ''' empty or cannot be read. The control's Name is passed as the help key.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mmsg As String
        Try
            mmsg = sender.text
        Catch ex As Exception
            mmsg = "Help"
        End Try
        If mmsg = "" Then
            mmsg = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, mmsg, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches the hover handler to every control,
    ''' containers included. Controls added later, such as report viewers, get no hover help, and
    ''' each extra call would attach the handler a second time.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each mycont As Control In ParentCont.Controls
            If mycont.Controls.Count > 0 Then
                ItterateControls(mycont)
            End If
            Try
                AddHandler mycont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub


    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
    Private Sub lblRepCount_Click(sender As System.Object, e As System.EventArgs) Handles lblRepCount.Click

    End Sub
End Class
