''' <summary>
''' Shows the signed-in user's task view inside this form's tab control and adds hover help to its
''' controls. FormLoad needs myDad already set. It builds a frmViewTasks, links it back to this form
''' and myDad, and embeds it as a docked child of the first tab page. It then sets the child's mode
''' from a stored constant before asking it for the next customer. When the form is disposed, it
''' clears mymum's open flag and deletes its screen record, ignoring errors from either step.
''' </summary>
Public Class frmCRMAlerts

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Variables"
    Public mymum As frmBellerophon
    Public myDad As frmBellerophon
    Public MainForm As Form
#End Region

#Region "Form Routines"
    Public Sub FormLoad()
        Dim str As String
        Dim frm As frmViewTasks
        ' Add users tasks
        frm = New frmViewTasks
        frm.myDad = Me.myDad
        frm.myMum = Me
        frm.view = "ind"
        frm.bFromUserMenu = True
        frm.userID = Me.myDad.UserId
        frm.viewStaffID = s3GBCode.GetID("SYSID", "s3STAFF", "USERID=" & Me.myDad.UserId.ToString, Me.myDad)
        frm.BringToFront()
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection, or the Add fails.
        frm.TopLevel = False
        frm.Visible = True
        frm.Dock = DockStyle.Fill
        frm.addCalendar()
        frm.taskCheck()
        ' Set next customer up to process as per external criteria
        str = s3GBCode.GetText("sVAL", "s3ZCONST", "NAME='CRMEXTTYPE'", Me.myDad)
        ' The match is case-insensitive and anywhere in the constant's text, so finding the
        ' department name returns "Next".
        If InStr(str, Me.myDad.UserDept, CompareMethod.Text) > 0 Then frm.userType = "Next" Else frm.userType = "Normal"
        Me.xtp1.Controls.Add(frm)
        Me.XtraTabControl1.Visible = True ' Now we can show the tab control
        frm.nextCustomer()
    End Sub
    Private Sub frmCRMAlerts_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            Me.mymum.bMyCRMAlerts = False
        Catch ex As Exception
        End Try
        ' Kept in its own Try so a failure clearing the flag still lets the screen record be
        ' removed.
        Try
            s3GBCode.DelUserScreen(Me.Tag, Me.myDad, 0)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub XtraTabControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles XtraTabControl1.DoubleClick
        ' Index 0 holds the task view, so only later pages can be closed this way.
        If Me.XtraTabControl1.SelectedTabPageIndex > 0 Then Me.XtraTabControl1.SelectedTabPage.Dispose()
    End Sub

#End Region

    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sHelpText As String
        Try
            ' Late-bound call, so a sender without a Text property falls back to "Help".
            sHelpText = sender.text
        Catch
            sHelpText = "Help"
        End Try
        If sHelpText = "" Then sHelpText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, Me.myDad, sHelpText, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        'For each control i want to run ex.


        For Each C As Control In ParentCont.Controls
            If C.Controls.Count > 0 Then
                ItterateControls(C)
            End If
            Try
                AddHandler C.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only controls present at Load get the hover handler.
        Call ItterateControls(Me)
    End Sub
End Class
