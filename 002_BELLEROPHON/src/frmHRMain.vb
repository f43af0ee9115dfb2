' Hosts the HR screens as tabs inside tbMain. The first click on a toolbar button creates the
' matching child form, embeds it in a new tab page whose Text acts as a lookup key, and sets a
' flag. Later clicks find that tab by its text through SelectTabPage instead of building a second
' copy. At Load, every descendant control is given a mouse-hover help handler. On disposal the
' form clears myMum.bHR and calls DelUserScreen.
Imports System.Data.OleDb
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Public Class frmHRMain
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' myDad is handed to every child form and to ShowHelp and DelUserScreen; myMum is only touched
    ''' on disposal.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Each of these flags records whether its tab exists; once one is True, its handler selects
    ''' the existing tab instead of creating a new one.
    ''' </summary>
    Dim blnStaffLoaded As Boolean = False
    Dim myExec As New OleDb.OleDbCommand
    Dim mySQLString As String
    Dim blnMaintLoaded As Boolean = False
    Dim blnSchedLoaded As Boolean = False
    Dim blnCorrLoaded As Boolean = False
    Dim blnTimeAndAttend As Boolean = False
    Dim blnOverview As Boolean = False
    Dim blnCalendar As Boolean = False
    Dim myExecString As String
    Dim iCloop As Integer = 0
    Private Sub MenuBttnPress(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnStaff.ItemClick, barbttnMaint.ItemClick, barbttnSched.ItemClick, _
        barbttnCorr.ItemClick, barbttnOverview.ItemClick
    End Sub
    ''' <summary>
    ''' The first call builds frmHRStaff into a new tab, and later calls only switch to it.
    ''' </summary>
    Private Sub barbttnStaff_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnStaff.ItemClick
        If blnStaffLoaded = False Then
            Dim myStaffForm As New frmHRStaff
            ' A Form must have TopLevel set to False before it can be added to another control's
            ' Controls collection; WinForms raises an error otherwise.
            myStaffForm.TopLevel = False
            myStaffForm.Dock = System.Windows.Forms.DockStyle.Fill
            myStaffForm.myDad = myDad
            myStaffForm.Visible = True
            Dim myTabPage As New DevExpress.XtraTab.XtraTabPage
            myTabPage.BorderStyle = Windows.Forms.BorderStyle.None
            ' SelectTabPage finds the tab by this text, so it must match the string passed in the
            ' Else branch exactly.
            myTabPage.Text = "frmStaff"
            myTabPage.Controls.Add(myStaffForm)
            tbMain.TabPages.Add(myTabPage)
            tbMain.SelectedTabPage = myTabPage
            blnStaffLoaded = True
        Else
            SelectTabPage(Me.tbMain, "frmStaff")
        End If
    End Sub
    Private Sub barbttnMaint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnMaint.ItemClick
        ' Uses the same build-once-then-select pattern as the staff tab, keyed by "frmMaint".
        If blnMaintLoaded = False Then
            Dim myMaintForm As New frmHRMaintenance
            myMaintForm.TopLevel = False
            myMaintForm.Dock = System.Windows.Forms.DockStyle.Fill
            myMaintForm.myDad = myDad
            myMaintForm.Visible = True
            Dim myTabPage As New DevExpress.XtraTab.XtraTabPage
            myTabPage.BorderStyle = Windows.Forms.BorderStyle.None
            myTabPage.Text = "frmMaint"
            myTabPage.Controls.Add(myMaintForm)
            tbMain.TabPages.Add(myTabPage)
            tbMain.SelectedTabPage = myTabPage
            blnMaintLoaded = True
        Else
            SelectTabPage(Me.tbMain, "frmMaint")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other tabs, clicking again on an existing schedule tab also reloads its data.
    ''' </summary>
    Private Sub barbttnSched_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnSched.ItemClick
        If blnSchedLoaded = False Then
            Dim mySchedForm As New frmHRSched
            mySchedForm.TopLevel = False
            mySchedForm.Dock = System.Windows.Forms.DockStyle.Fill
            mySchedForm.myDad = myDad
            mySchedForm.Visible = True
            Dim myTabPage As New DevExpress.XtraTab.XtraTabPage
            myTabPage.BorderStyle = Windows.Forms.BorderStyle.None
            myTabPage.Text = "frmSched"
            myTabPage.Controls.Add(mySchedForm)
            tbMain.TabPages.Add(myTabPage)
            Me.tbMain.SelectedTabPage = myTabPage
            blnSchedLoaded = True
        Else
            SelectTabPage(Me.tbMain, "frmSched")
            ' This line relies on SelectTabPage having just selected the "frmSched" page, and on
            ' the form being that page's first control, as added when the tab was built.
            Dim mySchedForm1 As frmHRSched = tbMain.SelectedTabPage.Controls(0)
            mySchedForm1.RefreshData()
        End If
        
    End Sub
    Private Sub barbttnCorr_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnCorr.ItemClick
        ' Builds the correspondence tab once, keyed by "frmCorr".
        If blnCorrLoaded = False Then
            Dim myCorrForm As New frmHRCorr
            myCorrForm.TopLevel = False
            myCorrForm.Dock = System.Windows.Forms.DockStyle.Fill
            myCorrForm.myDad = myDad
            myCorrForm.Visible = True
            Dim myTabPage As New DevExpress.XtraTab.XtraTabPage
            myTabPage.BorderStyle = Windows.Forms.BorderStyle.None
            myTabPage.Text = "frmCorr"
            myTabPage.Controls.Add(myCorrForm)
            tbMain.TabPages.Add(myTabPage)
            tbMain.SelectedTabPage = myTabPage
            blnCorrLoaded = True
            ' LoadCorr runs only after the form has been placed in a tab and that tab selected, so
            ' it loads into a form that is already parented and visible. A second click does not
            ' reload it.
            myCorrForm.LoadCorr()
        Else
            SelectTabPage(Me.tbMain, "frmCorr")
        End If
    End Sub
    Private Sub barbttnTimeAndAttendance_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnTimeAndAttendance.ItemClick
        ' Uses the same pattern for time and attendance, but the key here is "frmTandD" rather
        ' than a name derived from the form.
        If blnTimeAndAttend = False Then
            Dim myTimeAndAttendanceForm As New frmHRTimeAndAttendance
            myTimeAndAttendanceForm.TopLevel = False
            myTimeAndAttendanceForm.Dock = System.Windows.Forms.DockStyle.Fill
            myTimeAndAttendanceForm.myDad = myDad
            myTimeAndAttendanceForm.Visible = True
            Dim myTabPage As New DevExpress.XtraTab.XtraTabPage
            myTabPage.BorderStyle = Windows.Forms.BorderStyle.None
            myTabPage.Text = "frmTandD"
            myTabPage.Controls.Add(myTimeAndAttendanceForm)
            tbMain.TabPages.Add(myTabPage)
            tbMain.SelectedTabPage = myTabPage
            blnTimeAndAttend = True
        Else
            SelectTabPage(Me.tbMain, "frmTandD")
        End If
    End Sub
    Private Sub barbttnOverview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbttnOverview.ItemClick
        ' Builds the overview tab once, keyed by "frmOverview".
        If blnOverview = False Then
            Dim myOverviewForm As New frmHROver
            myOverviewForm.TopLevel = False
            myOverviewForm.Dock = System.Windows.Forms.DockStyle.Fill
            myOverviewForm.myDad = myDad
            myOverviewForm.Visible = True
            Dim myTabPage As New DevExpress.XtraTab.XtraTabPage
            myTabPage.BorderStyle = Windows.Forms.BorderStyle.None
            myTabPage.Text = "frmOverview"
            myTabPage.Controls.Add(myOverviewForm)
            tbMain.TabPages.Add(myTabPage)
            tbMain.SelectedTabPage = myTabPage
            blnOverview = True
        Else
            SelectTabPage(Me.tbMain, "frmOverview")
        End If
    End Sub
    ''' <summary>
    ''' This handler follows the same tab-building steps for frmHRCalendar, keyed by "frmCalendar".
    ''' </summary>
    Private Sub barbttnCalendar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        If blnCalendar = False Then
            Dim myCalendarForm As New frmHRCalendar
            myCalendarForm.TopLevel = False
            myCalendarForm.Dock = System.Windows.Forms.DockStyle.Fill
            myCalendarForm.myDad = myDad
            myCalendarForm.Visible = True
            Dim myTabPage As New DevExpress.XtraTab.XtraTabPage
            myTabPage.BorderStyle = Windows.Forms.BorderStyle.None
            myTabPage.Text = "frmCalendar"
            myTabPage.Controls.Add(myCalendarForm)
            tbMain.TabPages.Add(myTabPage)
            tbMain.SelectedTabPage = myTabPage
            blnCalendar = False
        Else
            SelectTabPage(Me.tbMain, "frmCalendar")
        End If
    End Sub
    ''' <summary>
    ''' Scans every page in a linear pass and selects each one whose text matches, so if pages share
    ''' a text the last one wins. When nothing matches, the current selection is left as it is. Any
    ''' exception is swallowed.
    ''' </summary>
    Private Sub SelectTabPage(ByVal myTabControl As DevExpress.XtraTab.XtraTabControl, _
                                        ByVal myTabText As String)
        Try
            Dim myTab As DevExpress.XtraTab.XtraTabPage
            For Each myTab In myTabControl.TabPages
                If myTab.Text = myTabText Then
                    myTabControl.SelectedTabPage = myTab
                End If
            Next
        Catch myException As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The two steps sit in separate Try blocks, so a failure clearing myMum.bHR (for example when
    ''' myMum is Nothing) does not stop DelUserScreen from running.
    ''' </summary>
    Private Sub frmHRMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bHR = False
        Catch myex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch myex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the hovered control's text late-bound, so any control type is accepted. If the sender
    ''' has no readable text, or the text is empty, the help title falls back to "Help". sender.Name
    ''' is read outside the Try block.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myControlName As String
        Try
            myControlName = sender.text
        Catch
            myControlName = "Help"
        End Try

        If myControlName = "" Then myControlName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myControlName, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first. It recurses into a child's children before attaching the
    ''' handler to that child, so every descendant is wired. The form itself is not wired.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then ItterateControls(c)
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch myex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Wiring happens once, at Load, so controls added afterwards are not covered. This includes
    ''' the tab pages and child forms created by the toolbar buttons.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
    
End Class
